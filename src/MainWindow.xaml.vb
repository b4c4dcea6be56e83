''' <summary>
''' Docks the window full-width along the primary screen's bottom edge, asks the compositor through
''' user32 for a blur-behind accent, and shows the local time and dates, refreshed each second by a
''' dispatcher timer.
''' </summary>
Class MainWindow

    Private Declare Sub SetWindowCompositionAttribute Lib "user32" (hwnd As IntPtr, ByRef data As BlurMain.WindowCompositionAttributeData)

    Private WithEvents Clock As New DispatcherTimer With {.Interval = TimeSpan.FromSeconds(1)}

    Private Sub MainWindow_SourceInitialized(sender As Object, e As EventArgs) Handles Me.SourceInitialized
        Left = 0
        ' A 40-high window on a 1080-high screen gets Top 1040, flush with the bottom.
        Top = SystemParameters.PrimaryScreenHeight - Height
        Width = SystemParameters.PrimaryScreenWidth

        Dim accent As New BlurMain.AccentPolicy With {.AccentState = BlurMain.AccentState.ACCENT_ENABLE_BLURBEHIND}
        Dim size = Marshal.SizeOf(accent)
        Dim pointer = Marshal.AllocHGlobal(size)
        Marshal.StructureToPtr(accent, pointer, False)
        Dim data As New BlurMain.WindowCompositionAttributeData With {.Attribute = BlurMain.WindowCompositionAttribute.WCA_ACCENT_POLICY, .Data = pointer, .SizeOfData = size}
        ' The window handle already exists once SourceInitialized fires, so it can be passed here.
        SetWindowCompositionAttribute(New WindowInteropHelper(Me).Handle, data)
        Marshal.FreeHGlobal(pointer)

        ' Filled once directly so the labels aren't blank until the first tick.
        Clock_Tick(Clock, EventArgs.Empty)
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        Dim current = Date.Now
        Time.Text = current.ToShortTimeString()
        ShortDate.Text = current.ToShortDateString()
        LongDate.Content = current.ToLongDateString()
    End Sub
End Class
