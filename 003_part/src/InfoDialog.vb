''' <summary>
''' What the information dialog shows; its name becomes the window title.
''' </summary>
Public Enum ChartKind
    InformationAndCredits
End Enum

''' <summary>
''' The information dialog: 002's About dialog under 003's names. Information is the message and
''' Credits the link beneath it.
''' </summary>
Public Class InfoDialog
    Inherits AboutDialog

    Public WriteOnly Property AppIcon() As Icon
        Set(ByVal value As Icon)
            SetIcon(value)
        End Set
    End Property

    Public WriteOnly Property Mode() As ChartKind
        Set(ByVal value As ChartKind)
            Text = value.ToString()
        End Set
    End Property

    Public WriteOnly Property Information() As String
        Set(ByVal value As String)
            SetMessage(value)
        End Set
    End Property

    Public WriteOnly Property Credits() As String
        Set(ByVal value As String)
            SetLinkUrl(value)
        End Set
    End Property

End Class
