''' <summary>
''' A flat button that shows its Image and Text, with a border colour and a colour under the
''' pointer.
''' </summary>
Friend Class ImageButton
    Inherits Button

    Public Sub New()
        FlatStyle = FlatStyle.Flat
    End Sub

    Public Property BorderColor As Color
        Get
            Return FlatAppearance.BorderColor
        End Get
        Set(ByVal value As Color)
            FlatAppearance.BorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' The colour the button lights up in under the pointer.
    ''' </summary>
    Public Property LightingColorEnabled As Color
        Get
            Return FlatAppearance.MouseOverBackColor
        End Get
        Set(ByVal value As Color)
            FlatAppearance.MouseOverBackColor = value
        End Set
    End Property

    ''' <summary>
    ''' The colour the button shows while it is pressed.
    ''' </summary>
    Public Property ShineColorLeft As Color
        Get
            Return FlatAppearance.MouseDownBackColor
        End Get
        Set(ByVal value As Color)
            FlatAppearance.MouseDownBackColor = value
        End Set
    End Property

    Public Sub SetBorderColor(ByVal value As Color)
        BorderColor = value
    End Sub

    Public Sub SetTextColor(ByVal value As Color)
        ForeColor = value
    End Sub

    Public Sub SetBackgroundColor(ByVal value As Color)
        BackColor = value
    End Sub

    Public Sub SetHoverColor(ByVal value As Color)
        LightingColorEnabled = value
    End Sub
End Class
