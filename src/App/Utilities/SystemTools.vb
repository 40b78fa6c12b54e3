' Shared helpers for a Windows Forms app: the module holds app-wide state (installed-Office flags,
' file names, PPT settings, language) and offers utilities used across it. Text is round-tripped
' through hexadecimal of its UTF-16 bytes, UI strings come from resources chosen by language,
' named processes are found or stopped, and a single log file in the startup folder is written and
' read back. The logging pair builds the same folder path and file name from the lookup table, so
' they stay in step.
Option Explicit On
Option Strict On

Imports ppt2
Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Resources
Imports System.Threading

Namespace Global.App.Utilities
Module SystemTools
    Public AppPptFilename As String = ""
    Public AppWordFilename As String = ""

    Public IsPptInstalled As Boolean = False
    Public IsWordInstalled As Boolean = False

    'Ppt
    Public PptSettings As ppt2.ClassPptSet

    '---------------------------------System win32 API-----------------------
    Public Declare Function GetSystemDefaultLCID Lib "kernel32" Alias "GetSystemDefaultLCID" () As Integer

    Public Language As String

    ''' <summary>
    ''' Returns the UTF-16 little-endian bytes of the text as hex, two characters per byte; blank or
    ''' whitespace-only input gives an empty string, and any failure also gives an empty string.
    ''' </summary>
    Public Function ToHexString(ByVal text As String) As String
        If text.Trim = "" Then Return ""

        Dim result As String
        Dim bufferList As Byte()
        Dim res As String
        Dim tmp As String

        Try
            bufferList = System.Text.Encoding.Unicode.GetBytes(text)

            res = ""
            tmp = ""
            For i As Integer = 0 To bufferList.Length - 1
                tmp = StringLookup.KeyTable.GetString(20784) & Convert.ToString(bufferList(i), 16)
                ' Only the last two characters of the prefixed hex text are kept, so each byte
                ' adds two characters to the result.
                res += tmp.Substring(tmp.Length - 2, 2)
            Next

            result = res

        Catch ex As Exception
            result = ""
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Inverse of ToHexString: each two hex characters become one byte, decoded as UTF-16
    ''' little-endian; for example "4100" gives bytes 0x41, 0x00 and thus "A".
    ''' </summary>
    Public Function FromHexStringOrDefault(ByVal text As String, ByVal defaultText As String) As String
        If text.Trim = "" Then Return defaultText

        Dim result As String
        Dim iLen As Integer
        Dim bufferList As Byte()

        Try
            iLen = text.Length \ 2
            ReDim bufferList(iLen - 1)

            ' With an odd length the final Substring(i + 1, 1) is out of range, and the catch
            ' returns defaultText.
            For i As Integer = 0 To text.Length - 1 Step 2
                bufferList(i \ 2) = Convert.ToByte(text.Substring(i, 1) + text.Substring(i + 1, 1), 16)
            Next

            result = System.Text.Encoding.Unicode.GetString(bufferList)

        Catch ex As Exception
            result = defaultText
        End Try

        Return result
    End Function

    Public Function IsProcessRunning(ByVal processName As String) As Boolean
        Dim processes As System.Diagnostics.Process()
        processes = System.Diagnostics.Process.GetProcessesByName(processName)

        If processes.Length > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns True when no process has the name, and False as soon as one process fails; any later
    ''' processes are then left running.
    ''' </summary>
    Public Function KillProcesses(ByVal processName As String) As Boolean
        Dim processes As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName(processName)
        If processes.Length > 0 Then
            For i As Integer = 0 To processes.Length - 1
                Try
                    ' A graceful close is asked for first, and after a 300 ms wait the process is
                    ' killed if it has not exited.
                    processes(i).CloseMainWindow()
                    Thread.Sleep(300)
                    If processes(i).HasExited = False Then
                        processes(i).Kill()
                    End If
                Catch ex As Exception
                    Return False
                End Try
            Next
            Return True
        End If

        Return True
    End Function

    Public Function GetLocalizedString(ByVal language As String, ByVal key As String, ByVal defaultText As String) As String
        Dim res As String
        Dim resMag As ResourceManager
        Try
            ' The language picks the resource base name in this assembly; every other value uses
            ' the second set.
            Select Case language
                Case StringLookup.KeyTable.GetString(20792)
                    resMag = New ResourceManager(StringLookup.KeyTable.GetString(20800), Assembly.GetExecutingAssembly)
                Case Else
                    resMag = New ResourceManager(StringLookup.KeyTable.GetString(20824), Assembly.GetExecutingAssembly)
            End Select
            ' For a missing key GetString returns Nothing, so Replace throws and the catch falls
            ' back to defaultText with the same replacement applied.
            res = resMag.GetString(key).Replace(StringLookup.KeyTable.GetString(20848), StringLookup.KeyTable.GetString(20864))
        Catch ex As Exception
            res = defaultText.Replace(StringLookup.KeyTable.GetString(20872), StringLookup.KeyTable.GetString(20888))
        End Try

        Return res

    End Function

    Public Sub WriteLogLine(ByVal line As String)
        Dim Rpath As String

        Rpath = System.Windows.Forms.Application.StartupPath
        ' Adds a separator only when the startup path does not already end with one.
        If Rpath.Substring(Rpath.Length - 1, 1) <> StringLookup.KeyTable.GetString(20896) Then
            Rpath = Rpath & StringLookup.KeyTable.GetString(20902)
        End If

        Dim path As String = Rpath & StringLookup.KeyTable.GetString(20908)

        ' The old log is deleted before writing, so each call leaves a file holding just this one
        ' line.
        If System.IO.File.Exists(path) Then
            System.IO.File.Delete(path)
        End If

        Try
            Dim errSr As System.IO.StreamWriter = New System.IO.StreamWriter(path, True, System.Text.Encoding.Unicode)
            errSr.WriteLine(line)
            errSr.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Function ReadLogFile() As String
        Dim sr As StreamReader = Nothing
        Dim Rpath As String

        Rpath = System.Windows.Forms.Application.StartupPath
        If Rpath.Substring(Rpath.Length - 1, 1) <> StringLookup.KeyTable.GetString(20940) Then
            Rpath = Rpath & StringLookup.KeyTable.GetString(20946)
        End If

        Dim path As String = Rpath & StringLookup.KeyTable.GetString(20952)
        Dim res As String = ""

        ' A missing or unreadable log yields an empty string, and the reader is closed in Finally
        ' even when ReadToEnd fails.
        Try
            sr = New StreamReader(path, System.Text.Encoding.Unicode)
            res = sr.ReadToEnd
        Catch ex As Exception
            res = ""
        Finally
            If sr IsNot Nothing Then
                sr.Close()
            End If
        End Try

        Return res
    End Function

End Module
End Namespace
