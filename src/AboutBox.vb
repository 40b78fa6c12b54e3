Imports App.Utilities

Partial Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Translations replace the designer texts on load; the version comes from the assembly
        ' instead, e.g. 1.0.0.0.
        SetzeUebensetzungen()
        lblVersionInfo.Text = My.Application.Info.Version.ToString
    End Sub

#Region "Übersetzung"
    Private Sub SetzeUebensetzungen()
        Me.Text = SystemTools.GetLocalizedString(SystemTools.Message, "AboutBox", "Title")

        lblProduct.Text = SystemTools.GetLocalizedString(SystemTools.Message, "AboutBox", "lblproduct")
        lblVersion.Text = SystemTools.GetLocalizedString(SystemTools.Message, "AboutBox", "lblversion")
        lblWeb.Text = SystemTools.GetLocalizedString(SystemTools.Message, "AboutBox", "lblWeb")
        lblTutorial.Text = SystemTools.GetLocalizedString(SystemTools.Message, "AboutBox", "lbltutorial")


        btnOk.Text = SystemTools.GetLocalizedString(SystemTools.Message, "AboutBox", "btnok")
        ' Only the link caption is localized; the address opened on click is fixed in
        ' LnkTutorial_LinkClicked.
        LnkTutorial.Text = SystemTools.GetLocalizedString(SystemTools.Message, "AboutBox", "Tutorial")

    End Sub
#End Region

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' btnOk's DialogResult is Cancel, so a modal caller receives Cancel.
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the address in the default browser.
        Process.Start("http://www.sample-product.example")
    End Sub

    Private Sub LnkTutorial_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkTutorial.LinkClicked
        Process.Start("http://www.youtube.com/watch?v=-KRf2mjiBMI")
    End Sub
End Class
