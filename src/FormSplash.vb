''' <summary>
''' Splash window that FormStart shows while it checks the installation; it stays open until the
''' program exits.
''' </summary>
Public Class FormSplash
    Inherits System.Windows.Forms.Form
End Class
