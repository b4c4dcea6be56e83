' Loads the Kanit-SemiBold, Kanit-Regular or Kanit-Light assembly from embedded resource bytes
' when the runtime fails to resolve one, and exposes the running assembly's metadata.
#Region "Using directives"
Imports System.Windows
Imports System.Reflection
#End Region
''' <summary>
''' Interaction logic for Application.xaml
''' </summary>
Partial Public Class Application
    Inherits System.Windows.Application

    ''' <summary>
    ''' WithEvents lets the Handles clause below subscribe to this domain's AssemblyResolve event.
    ''' </summary>
    Private WithEvents Domaene As AppDomain = AppDomain.CurrentDomain

    ''' <summary>
    ''' Names are matched by substring in the order below; any other name returns Nothing, so
    ''' resolution fails as it normally would.
    ''' </summary>
    Private Function Domaene_AssemblyResolve(sender As Object, args As ResolveEventArgs) As Reflection.Assembly Handles Domaene.AssemblyResolve

        If args.Name.Contains("Kanit-SemiBold") Then
            Return Reflection.Assembly.Load(My.Resources.Resources.Kanit_SemiBold)

        ElseIf args.Name.Contains("Kanit-Regular") Then
            Return Reflection.Assembly.Load(My.Resources.Resources.Kanit_Regular)

        ElseIf args.Name.Contains("Kanit-Light") Then
            Return Reflection.Assembly.Load(My.Resources.Resources.Kanit_Light)

        Else
            Return Nothing
        End If

    End Function

    <DebuggerHidden()>
    Friend ReadOnly Property Info As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        Get
            ' A new AssemblyInfo is built on each read.
            Return New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(Reflection.Assembly.GetExecutingAssembly())
        End Get
    End Property
End Class
