''' <summary>
''' The data screen of ValraVia under the name that My.Forms and OnCreateMainForm use.
''' </summary>
Public Class frmMain
    Inherits ValraVia.frmMain
End Class
