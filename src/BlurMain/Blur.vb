' Declares value types and enums that describe an accent state and wrap it in an attribute record
' pointing at its data, with structure fields in declaration order.
Namespace BlurMain


#Region "Blur Utilities And Enums"
    ''' <summary>
    ''' Every field is four bytes, since the enum defaults to Integer, so the structure occupies 16
    ''' bytes.
    ''' </summary>
    Friend Structure AccentPolicy
        Public AccentState As AccentState
        Public AccentFlags As Integer
        Public GradientColor As Integer
        Public AnimationId As Integer
    End Structure

    Friend Enum AccentState
        ACCENT_DISABLED = 0
        ACCENT_ENABLE_GRADIENT = 1
        ACCENT_ENABLE_TRANSPARENTGRADIENT = 2
        ACCENT_ENABLE_BLURBEHIND = 3
        ACCENT_INVALID_STATE = 4
    End Enum

    Friend Enum WindowCompositionAttribute
        WCA_ACCENT_POLICY = 19
    End Enum

    Friend Structure WindowCompositionAttributeData
        Public Attribute As WindowCompositionAttribute
        ''' <summary>
        ''' Data points at a separate buffer, and SizeOfData must give that buffer's byte count, for
        ''' example 16 for an AccentPolicy.
        ''' </summary>
        Public Data As IntPtr
        Public SizeOfData As Integer
    End Structure
#End Region

End Namespace
