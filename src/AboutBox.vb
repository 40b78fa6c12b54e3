' Shows the about dialog. On load it relabels its controls for the current language through
' localized-string lookups and fills in the application's version. Its button closes the dialog,
' and its two links open web pages.
Imports App.Utilities

Partial Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Translation runs first, and the version label below is then filled from the assembly
        ' version rather than from a lookup.
        SetzeUebensetzungen()
        lblVersionInfo.Text = My.Application.Info.Version.ToString
    End Sub

#Region "Übersetzung"
    Private Sub SetzeUebensetzungen()
        ' Each lookup is keyed by an "About_gui_" name and passes the control's current text as
        ' the third argument.
        Me.Text = SystemTools.GetLocalizedString(SystemTools.Language, "About_gui_Title", Me.Text)

        lblProduct.Text = SystemTools.GetLocalizedString(SystemTools.Language, "About_gui_ProductName", lblProduct.Text)
        lblVersion.Text = SystemTools.GetLocalizedString(SystemTools.Language, "About_gui_Version", lblVersion.Text)
        lblWeb.Text = SystemTools.GetLocalizedString(SystemTools.Language, "About_gui_WebSite", lblWeb.Text)
        lblTutorial.Text = SystemTools.GetLocalizedString(SystemTools.Language, "About_gui_ClickTutorial", lblTutorial.Text)


        btnOk.Text = SystemTools.GetLocalizedString(SystemTools.Language, "About_gui_Ok", btnOk.Text)
        ' Unlike the other lookups, this one passes a fixed "Tutorial" instead of the link's
        ' current text.
        LnkTutorial.Text = SystemTools.GetLocalizedString(SystemTools.Language, "About_gui_Tutorial", "Tutorial")

    End Sub
#End Region

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.sample-product.example")
    End Sub

    Private Sub LnkTutorial_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkTutorial.LinkClicked
        Process.Start("http://www.youtube.com/watch?v=-KRf2mjiBMI")
    End Sub
End Class
