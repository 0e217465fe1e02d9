''' <summary>
''' The program's own resources. The art is a blank placeholder.
''' </summary>
Friend NotInheritable Class AppResources

    ''' <summary>
    ''' The application icon.
    ''' </summary>
    Public Shared Function GetIcon() As Icon
        Using art As New Bitmap(32, 32)
            Return Icon.FromHandle(art.GetHicon())
        End Using
    End Function

    Public Shared ReadOnly Property LOGO As Image
        Get
            Return New Bitmap(434, 101)
        End Get
    End Property

    Public Shared ReadOnly Property SPLASH As Image
        Get
            Return New Bitmap(434, 101)
        End Get
    End Property

    Public Const ABOUT_CREDITS As String = "{\rtf1\ansi }"
    Public Const ABOUT_EULA As String = "{\rtf1\ansi }"

End Class
