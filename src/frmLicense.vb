''' <summary>
''' Licence form. frmAbout_Load creates one and calls nothing on it.
''' </summary>
Public Class frmLicense
    Inherits System.Windows.Forms.Form
End Class
