' Startup form that checks for PowerPoint and Word and sends the user on to FormMain. On load it
' reads settings, sets the language and shows the splash. It then compares a version read from the
' log file and probes the registry for each program's server path and version. GetPowerPointData
' and GetWordData write their results into shared SystemTools properties (IsPptInstalled,
' AppPptFilename and the Word pair), which FormStart_Load and btnContinue_Click read later. Those
' readers depend on the Get methods having run first. Whether the installed program is running
' then decides which message and buttons appear, or whether FormMain opens at once.
Imports App.Utilities

Public Class FormStart

    'PowerPoint Registry Key Values
    Private Const RK_PPT_APP_01 As String = "HKEY_CLASSES_ROOT\PowerPoint.Application\CLSID"
    ''' <summary>
    ''' Each key here is joined with RK_CLASSES_SERVER and read through its default value (value
    ''' name ""). The CLSID path gives text searched for a version, and the CurVer path gives the
    ''' executable path tested with FileInfo.
    ''' </summary>
    Private Const RK_PPT_APP_02 As String = "HKEY_CLASSES_ROOT\PowerPoint.Application\CurVer"
    'Word Registry Key Values
    Private Const RK_WORD_APP_01 As String = "HKEY_CLASSES_ROOT\Word.Application\CLSID"
    ''' <summary>
    ''' Same layout as the PowerPoint pair, so GetWordData can mirror GetPowerPointData step for
    ''' step.
    ''' </summary>
    Private Const RK_WORD_APP_02 As String = "HKEY_CLASSES_ROOT\Word.Application\CurVer"
    'Classes Registry Key Values
    Private Const RK_CLASSES_SERVER As String = "LocalServer32"

    'Office Value Versions
    Private _pptVerNr As String = ""
    ''' <summary>
    ''' Holds the registry path only when that file exists on disk. Every other path through
    ''' GetPowerPointData resets it to "".
    ''' </summary>
    Private _pptRegFilename As String = ""
    ''' <summary>
    ''' Stays "" unless the CLSID text contains "OFFICE" and its last dot-separated piece parses as
    ''' an integer.
    ''' </summary>
    Private _wordVerNr As String = ""
    Private _wordRegFilename As String = ""

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FormStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reading Settings
        SystemTools.PptSettings = New ClassPptSet
        ' A fresh ClassPptSet is created on every load, and ReadSettings fills it before Language
        ' is copied out of it.
        SystemTools.PptSettings.ReadSettings()
        ' Language is passed to every GetLocalizedString call, so it must be set
        ' before SetupWinowLanguage and the labels below.
        SystemTools.Language = SystemTools.PptSettings.Language

        Me.SetupWinowLanguage()

        ' Start SplashScreen
        ShowSplashScreen()

        ' Check for new Version
        CheckRegVersion()

        ' Both flags stay False whenever the matching file name is four characters or shorter.
        ' That includes the empty name left when a program is not found.
        Dim pptRunning As Boolean = False
        Dim wordRunning As Boolean = False

        Me.lblStartInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "Hurtig Start til Installerede Programmer", "Quick Starting to Installed Programs")
        ' Check for PowerPoint Installation
        GetPowerPointData()
        ' IsPptInstalled was just set by GetPowerPointData, so that call must stay before this test.
        If SystemTools.IsPptInstalled Then
            ' If _pptVerNr stayed "", the label shows only the prefix text with no number.
            Me.lblPptInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "PowerPoint Installeret: ", "PowerPoint Installed: ") & "" & _pptVerNr
        Else
            ' The "not installed" look is made by copying PicNoPpt's image into the icon box, not
            ' by loading a resource.
            Me.PicPptIcon.Image = Me.PicNoPpt.Image
            Me.lblPptInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "PowerPoint Ikke Installeret", "PowerPoint not Installed")
        End If
        ' The title, icon and info label become visible in both branches, so the installed and
        ' missing states share one layout.
        Me.lblPptTitle.Visible = True
        Me.PicPptIcon.Visible = True
        Me.lblPptInfo.Visible = True

        ' Check for Word Installation
        GetWordData()
        ' IsWordInstalled plays the same role for Word and is set by GetWordData just above.
        If SystemTools.IsWordInstalled Then
            Me.lblWordInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "Word Installeret: ", "Word Installed: ") & "" & _wordVerNr
        Else
            Me.PicWordIcon.Image = Me.PicNoWord.Image
            Me.lblWordInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "Word Ikke Installeret", "Word not Installed")
        End If
        Me.lblWordTitle.Visible = True
        Me.PicWordIcon.Visible = True
        Me.lblWordInfo.Visible = True

        ' Check the PowerPoint program file
        If SystemTools.AppPptFilename.Length > 4 Then
            ' The process name is the file name cut at its first dot. For example, "APP.EXE"
            ' becomes "APP", which is then passed to IsProcessRunning.
            pptRunning = SystemTools.IsProcessRunning(SystemTools.AppPptFilename.Substring(0, SystemTools.AppPptFilename.IndexOf("."c)))
        Else
            pptRunning = False
        End If

        ' Check the Word program file
        If SystemTools.AppWordFilename.Length > 4 Then
            wordRunning = SystemTools.IsProcessRunning(SystemTools.AppWordFilename.Substring(0, SystemTools.AppWordFilename.IndexOf("."c)))
        Else
            wordRunning = False
        End If

        ' Add Info about Template Installed or not 
        If SystemTools.IsPptInstalled Then
            ' The text appended here depends on the running check above, not on any file lookup.
            If Not pptRunning Then
                Me.lblPptInfo.Text &= "" & SystemTools.GetLocalizedString(SystemTools.Language, " PowerPoint Template 'Technical' mangler.", " PowerPoint Template 'Technical' missing.")
            Else
                Me.lblPptInfo.Text &= "" & SystemTools.GetLocalizedString(SystemTools.Language, "PowerPoint Template Installeret", "PowerPoint Template Installed")
            End If
        End If

        If SystemTools.IsWordInstalled Then
            If Not wordRunning Then
                Me.lblWordInfo.Text &= "" & SystemTools.GetLocalizedString(SystemTools.Language, " Word Template 'Technical' mangler.", " Word Template 'Technical' missing.")
            Else
                Me.lblWordInfo.Text &= "" & SystemTools.GetLocalizedString(SystemTools.Language, "Word Template Installeret", "Word Template Installed")
            End If
        End If

        ' The outcome is chosen in this order: PowerPoint missing shows only Exit. PowerPoint
        ' running, Word missing, or Word running each show the message with Continue and Exit. In
        ' every other case FormMain opens directly.
        If Not SystemTools.IsPptInstalled Then
            Me.txtStartInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "MidaBex Powerpoint kan ikke finde PowerPoint Programmet på Din Computer.", "MidaBex for Powerpoint can not find PowerPoint Program on Your Computer.")
            Me.btnExit.Visible = True
        Else
            If pptRunning Then
                Me.txtStartInfo.Text &= SystemTools.GetLocalizedString(SystemTools.Language, "MidaBex Powerpoint Afsnittet Er Installeret og er OK!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Luk alle PowerPoint Programmer og Klik på Fortsæt for at komme til Word Templates!", "MidaBex Powerpoint Sektion Are Installed and OK." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Close all PowerPoint Programs and Click Continue to Go to Word Templates!")
                Me.txtStartInfo.Visible = True
                Me.btnContinue.Visible = True
                Me.btnExit.Visible = True
            ElseIf Not SystemTools.IsWordInstalled Then
                Me.txtStartInfo.Text &= SystemTools.GetLocalizedString(SystemTools.Language, "Filen Findes i Templates Mappen." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Værktøjet kan ikke finde Word Program på Din Computer!", "File Is in Templates Folder." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "This Tool can not find Word Program on Your Computer.")
                Me.txtStartInfo.Visible = True
                Me.btnContinue.Visible = True
                Me.btnExit.Visible = True
            ElseIf wordRunning Then
                Me.txtStartInfo.Text &= SystemTools.GetLocalizedString(SystemTools.Language, "MidaBex for Powerpoint er installeret og er OK!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "MidaBex for Word er installerer og er OK!", "MidaBex for Powerpoint is installed and OK!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "MidaBex for Word is installed and OK!")
                Me.txtStartInfo.Visible = True
                Me.btnContinue.Visible = True
                Me.btnExit.Visible = True
            Else
                ' ShowDialog is modal, so this form is hidden only after FormMain closes.
                My.Forms.FormMain.ShowDialog()
                Me.Visible = False
            End If
        End If
        ' Runs on every branch, including after the modal FormMain has closed.
        Me.lblStartInfo.Visible = False
    End Sub

    Private Sub ShowSplashScreen()
        ' Show is non-modal, so Load keeps running while the splash stays open. Nothing in this
        ' form closes it.
        My.Forms.FormSplash.Show()
    End Sub

    ''' <summary>
    ''' Button and title texts must be set before the form first appears, which is why Load calls
    ''' this early.
    ''' </summary>
    Private Sub SetupWinowLanguage()

        'Sets The window language for the Titlebar texts and buttons
        Me.Text = SystemTools.GetLocalizedString(SystemTools.Language, "PowerPoint - Word Templates", "PowerPoint - Word Templates")
        Me.btnContinue.Text = SystemTools.GetLocalizedString(SystemTools.Language, "Fortsæt", "Continue")
        Me.btnExit.Text = SystemTools.GetLocalizedString(SystemTools.Language, "Afslut", "Exit")

    End Sub

    ''' <summary>
    ''' Reads the log text, takes the part before the separator as a version and the rest as info
    ''' text, and shows a message when that version differs from the running product. An empty log,
    ''' or a separator that is missing or at position 0, ends the check silently.
    ''' </summary>
    Private Sub CheckRegVersion()

        Dim versionInfo As String
        Dim separatorPos As Integer
        Dim newVersion As String
        Dim logText As String = SystemTools.ReadLogFile()
        If logText = "" Then
            Exit Sub
        End If
        separatorPos = logText.IndexOf("")
        If separatorPos <= 0 Then
            Exit Sub
        End If
        newVersion = logText.Substring(0, separatorPos)
        versionInfo = logText.Substring(separatorPos + 1)
        If newVersion <> Application.ProductVersion.ToString() Then
            MessageBox.Show("" & newVersion & "" & versionInfo & "", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    Private Sub GetPowerPointData()
        Try
            ' Registry or conversion errors anywhere in this block fall to the outer Catch, which
            ' clears all PowerPoint state.
            Dim pptTemp As String = CStr(My.Computer.Registry.GetValue(RK_PPT_APP_01 & "\" & RK_CLASSES_SERVER, "", ""))
            ' IndexOf is case-sensitive, and "> 0" also rejects a match at the very first
            ' character.
            If pptTemp.IndexOf("OFFICE") > 0 Then
                Try
                    Dim pptTempArr() As String = pptTemp.Split("."c)
                    ' Only the last dot-separated piece is used. For example, text ending ".012"
                    ' yields "12", since Convert.ToInt32 drops leading zeros. A non-numeric last
                    ' piece throws, and the inner Catch sets "".
                    _pptVerNr = Convert.ToInt32(pptTempArr(pptTempArr.Length - 1)).ToString
                Catch ex As Exception
                    _pptVerNr = ""
                End Try
            End If
            ' The whole value is treated as one path. If it has anything besides a plain path,
            ' FileInfo.Exists returns False and PowerPoint counts as not installed.
            Dim pptFilename As String = CStr(My.Computer.Registry.GetValue(RK_PPT_APP_02 & "\" & RK_CLASSES_SERVER, "", ""))
            If pptFilename = "" Then
                ' Not Installed
                SystemTools.IsPptInstalled = False
                _pptRegFilename = ""
            Else
                Dim pptFileInfo As System.IO.FileInfo = New System.IO.FileInfo(pptFilename)
                If pptFileInfo.Exists Then
                    ' FileInfo.Name keeps only the file name with its extension, which is the form
                    ' the dot-splitting in Load and btnContinue_Click expects.
                    SystemTools.AppPptFilename = pptFileInfo.Name
                    SystemTools.IsPptInstalled = True
                    _pptRegFilename = pptFilename
                Else
                    SystemTools.AppPptFilename = ""
                    SystemTools.IsPptInstalled = False
                    _pptRegFilename = ""
                End If
            End If

        Catch ex As Exception
            ' Error in Registry Data
            SystemTools.AppPptFilename = ""
            SystemTools.IsPptInstalled = False
            _pptVerNr = ""
            _pptRegFilename = ""
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors GetPowerPointData, using the Word keys and the Word properties of SystemTools.
    ''' </summary>
    Private Sub GetWordData()
        Try
            Dim worTemp As String = CStr(My.Computer.Registry.GetValue(RK_WORD_APP_01 & "\" & RK_CLASSES_SERVER, "", ""))
            If worTemp.IndexOf("OFFICE") > 0 Then
                Try
                    Dim worTempArr() As String = worTemp.Split("."c)
                    ' Same extraction as for PowerPoint. The last dot-separated piece must parse
                    ' as an integer, otherwise _wordVerNr becomes "".
                    _wordVerNr = Convert.ToInt32(worTempArr(worTempArr.Length - 1)).ToString
                Catch ex As Exception
                    _wordVerNr = ""
                End Try
            End If
            Dim worFilename As String = CStr(My.Computer.Registry.GetValue(RK_WORD_APP_02 & "\" & RK_CLASSES_SERVER, "", ""))
            If worFilename = "" Then
                ' Not Installed
                SystemTools.IsWordInstalled = False
                _wordRegFilename = ""
            Else
                Dim worFileInfo As System.IO.FileInfo = New System.IO.FileInfo(worFilename)
                If worFileInfo.Exists Then
                    ' As with PowerPoint, only the bare file name is stored, for the process-name
                    ' cut in Load.
                    SystemTools.AppWordFilename = worFileInfo.Name
                    SystemTools.IsWordInstalled = True
                    _wordRegFilename = worFilename
                Else
                    SystemTools.AppWordFilename = ""
                    SystemTools.IsWordInstalled = False
                    _wordRegFilename = ""
                End If
            End If

        Catch ex As Exception
            ' Error in Registry Data
            SystemTools.IsWordInstalled = False
            _wordVerNr = ""
            _wordRegFilename = ""
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        ' Application.Exit closes every open form, including the splash and a hidden FormStart.
        Application.Exit()

    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        ' Continue is only shown when IsPptInstalled is True, and then AppPptFilename holds the file
        ' name set by GetPowerPointData, so it is not empty here.
        If SystemTools.IsProcessRunning(SystemTools.AppPptFilename.Substring(0, SystemTools.AppPptFilename.IndexOf("."c))) Then
            ' This matches the on-screen request to close all PowerPoint programs: matching
            ' processes are handed to KillProcesses before FormMain opens.
            SystemTools.KillProcesses(SystemTools.AppPptFilename.Substring(0, SystemTools.AppPptFilename.IndexOf("."c)))
        End If

        ' Unlike the modal ShowDialog in Load, Show returns at once, so the next line hides this
        ' form while FormMain stays open.
        My.Forms.FormMain.Show()
        ' The form is hidden, not closed, so this form object stays alive while FormMain is shown.
        Me.Visible = False

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' Process.Start with a web address hands it to the shell, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("http://www.officekit.example")

    End Sub

End Class
