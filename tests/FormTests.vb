Imports ppt2
Imports Microsoft.Win32

''' <summary>The start window's conclusions from the registry, and the Options dialog's checks.</summary>
Public Class FormTests

    ''' <summary>
    ''' Deletes the program's key under HKEY_CLASSES_ROOT without failing if it is absent; with a
    ''' program file it writes a CLSID and a CurVer LocalServer32 entry, while Nothing leaves the
    ''' program unregistered. It changes the registry of the account running the tests.
    ''' </summary>
    Private Shared Sub Register(ByVal app As String, ByVal programFile As String)
        Registry.ClassesRoot.DeleteSubKeyTree(app, False)
        If programFile Is Nothing Then Return
        Registry.ClassesRoot.CreateSubKey(app & "\CLSID\LocalServer32").SetValue("", "C:\PROGRA~1\OFFICE.16")
        Registry.ClassesRoot.CreateSubKey(app & "\CurVer\LocalServer32").SetValue("", programFile)
    End Sub

    ''' <summary>
    ''' Both file names are cleared so the values the tests read come from the new FormStart, not
    ''' from an earlier run.
    ''' </summary>
    Private Shared Function Start() As FormStart
        SystemTools.AppPptFilename = ""
        SystemTools.AppWordFilename = ""
        Dim form As New FormStart
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub StartOffersExitAloneWithoutPowerPointAndContinueWithPowerPointAlone()
        ' A file known to exist: the Word interop assembly the tests reference.
        Dim office As String = GetType(Microsoft.Office.Interop.Word.Application).Assembly.Location
        Try
            Register("PowerPoint.Application", Nothing)
            Register("Word.Application", Nothing)
            Using form As FormStart = Start()
                Assert.True(form.btnExit.Visible)
                Assert.False(form.btnContinue.Visible)
                Assert.False(SystemTools.IsPptInstalled Or SystemTools.IsWordInstalled)
                Assert.Equal("PowerPoint not Installed", form.lblPptInfo.Text)
            End Using

            ' Word stays unregistered, so this pass checks PowerPoint alone; only the file name of
            ' the registered path is kept.
            Register("PowerPoint.Application", office)
            Using form As FormStart = Start()
                Assert.True(form.btnContinue.Visible And form.btnExit.Visible)
                Assert.True(SystemTools.IsPptInstalled)
                Assert.False(SystemTools.IsWordInstalled)
                Assert.Equal(Path.GetFileName(office), SystemTools.AppPptFilename)
                ' The CLSID value written by Register ends in 16.
                Assert.StartsWith("PowerPoint Installed: 16", form.lblPptInfo.Text)
            End Using
        Finally
            ' Word's key was already removed above, so only PowerPoint's needs clearing here.
            Register("PowerPoint.Application", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub OptionsRefuseABadSizeSaveOnApplyKeepThemOnCancelAndRecommendTheLayoutsSize()
        ' With no ini present, ReadSettings writes one with defaults; firstRun snapshots it to
        ' prove that a refused Apply leaves the file untouched.
        RemoveIni()
        SystemTools.PptSettings = New ClassPptSet
        SystemTools.PptSettings.ReadSettings()
        Dim firstRun As String = File.ReadAllText(IniPath)
        Using options As New FormOption
            options.Show()
            Assert.Equal("1024", options.txtPicWidth.Text)
            options.txtPicWidth.Text = "700"
            options.btnApply.PerformClick()
            Assert.NotEqual("", options.ErrorProvider.GetError(options.txtPicWidth))
            Assert.Equal(firstRun, File.ReadAllText(IniPath))

            ' Index 4 followed by btnCommend replaces the refused 700 with 1750 by 1330, as the
            ' read below shows, so this Apply passes and saves the Mht choice.
            options.comPicCombinSet.SelectedIndex = 4
            options.btnCommend.PerformClick()
            options.rdWebMht.Checked = True
            options.btnApply.PerformClick()
            Assert.Equal("", options.ErrorProvider.GetError(options.txtPicWidth))
            ' Cancel drops this later choice, and the file still says Mht.
            options.rdWebHtml2.Checked = True
            options.btnCancel.PerformClick()
        End Using

        Dim read As New ClassPptSet
        read.ReadSettings()
        Assert.Equal({1750, 1330}, {read.PicWidth, read.PicHeight})
        Assert.Equal(SlideExporter.PicCombinSet.FourByThree, read.Combintype)
        Assert.Equal(SlideExporter.SaveType.Type_Mht, read.WebType)
    End Sub

    <Fact>
    Public Sub AboutKeepsItsOwnCaptionsWhereNoTranslationIsFound()
        Using about As New AboutBox
            about.Show()
            Assert.Equal({"Info", "Product", "Version", "INTERNET", "TUTORIAL", "&OK", "Tutorial"},
                         {about.Text, about.lblProduct.Text, about.lblVersion.Text, about.lblWeb.Text,
                          about.lblTutorial.Text, about.btnOk.Text, about.LnkTutorial.Text})
        End Using
    End Sub

    <Fact>
    Public Sub MainWindowSuggestsADestinationBesideTheSourceForTheChosenType()
        SystemTools.PptSettings = New ClassPptSet
        Using main As New FormMain
            main.Show()
            main.txtSource.Text = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "sample.pptx")
            main.comType.SelectedIndex = 1
            ' Changing comType rewrites txtDest from the source: "sample.pptx" gives "sample.ppt"
            ' plus the type's extension.
            Assert.EndsWith("\sample.ppt.doc", main.txtDest.Text)
            main.comType.SelectedIndex = 3
            Assert.EndsWith("\sample.ppt.html", main.txtDest.Text)
        End Using
    End Sub

End Class
