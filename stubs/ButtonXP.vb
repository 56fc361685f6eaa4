' Stand-in for PinkieControls.ButtonXP, an outside control library that no registry serves:
' a plain button with the members the forms' designers set.
Namespace Global.PinkieControls

    Public Class ButtonXP
        Inherits Button

        Public Enum Schemes
            Silver
        End Enum

        Public Property DefaultScheme() As Boolean
        Public Property Hint() As String
        Public Property Scheme() As Schemes

        Public Sub New()
            ' The designers give every button a transparent BackColor.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub
    End Class

End Namespace
