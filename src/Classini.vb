' Reads and writes single keys in a named INI file through the Windows kernel32 private-profile
' functions. Writes pass the strings straight to the API and report success as a nonzero return.
' Reads fill a fixed 255-slot buffer, then keep only as many characters as the API reports.
' ReadIniValue cuts a string buffer and also stops at the first null, while ReadIniValueW copies
' the raw bytes and decodes them with the default encoding.
Option Strict On
Option Explicit On
Imports System.Text
Public Class Classini
    ''' <summary>
    ''' GetPrivateProfileString writes the value into lpReturnString and returns the number of
    ''' characters copied, not counting the terminating null.
    ''' </summary>
    Private Declare Function GetIniString_API4A Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpSectionName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpSectionName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpSectionName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpSectionName As String, ByVal nReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileSectionNames Lib "kernel32.dll" Alias "GetPrivateProfileSectionNamesA" (ByVal lpszReturnBuffer As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileSection Lib "kernel32" Alias "WritePrivateProfileSectionA" (ByVal lpSectionName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Same API as GetIniString_API4A, but the buffer is a byte array, so the ANSI bytes come back
    ''' undecoded for GetIniString_W.
    ''' </summary>
    Private Declare Function GetIniString_API Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpSectionName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnString As Byte(), ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileInt_W Lib "kernel32" Alias "GetPrivateProfileIntW" (ByVal lpSectionName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString_W Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpSectionName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileSection_W Lib "kernel32" Alias "GetPrivateProfileSectionW" (ByVal lpSectionName As String, ByVal nReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileSectionNames_W Lib "kernel32.dll" Alias "GetPrivateProfileSectionNamesW" (ByVal lpszReturnBuffer As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileSection_W Lib "kernel32" Alias "WritePrivateProfileSectionW" (ByVal lpSectionName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' 写INI文件（通用方法）
    ''' </summary>
    ''' <param name="SectiName">段落名</param>
    ''' <param name="KeyName">关键字名</param>
    ''' <param name="value">值</param>
    ''' <param name="filePath">INI文件路径</param>
    ''' <returns></returns>
    Public Function WriteIniValue(ByVal SectiName As String, ByVal KeyName As String, ByVal value As String,
   ByVal filePath As String) As Boolean
        Dim i As Integer
        ' The file is created if it does not exist; passing Nothing as value removes the key, and
        ' Nothing as KeyName removes the whole section.
        i = WritePrivateProfileString(SectiName, KeyName, value, filePath)
        Return i <> 0
        ' The API returns 0 when it cannot write the file, e.g. in a missing folder.

    End Function
    ''' <summary>
    ''' 读INI文件（通用方法）    
    ''' </summary>
    ''' <param name="SectiName">段落名</param>
    ''' <param name="KeyName">关键字名</param>
    ''' <param name="filePath">INI文件路径</param>
    ''' <returns></returns>
    Public Function ReadIniValue(ByVal SectiName As String, ByVal KeyName As String, ByVal filePath As String) As String
        Dim tmpStr As String
        ' Longer values are truncated, since the API copies at most nSize-1 characters; a
        ' 300-character value comes back as 254.
        Dim MaxIniStrLen As Integer = 255
        ' Space gives the API MaxIniStrLen writable characters to fill.
        tmpStr = Space(MaxIniStrLen)
        Dim intTemp As Integer
        ' With an empty default, a missing key and a key with an empty value both return 0 and
        ' both give "".
        intTemp = GetIniString_API4A(SectiName, KeyName, "", tmpStr, MaxIniStrLen, filePath)
        If intTemp = 0 Then
            tmpStr = ""
        Else
            ' The count excludes the null, so trailing spaces left over from the Space buffer are
            ' dropped.
            tmpStr = GetIniString(tmpStr, intTemp)
        End If
        Return tmpStr
    End Function

    Public Function WriteIniValueW(ByVal SectiName As String, ByVal KeyName As String, ByVal value As String, ByVal filePath As String) As Boolean
        Dim i As Integer
        i = WritePrivateProfileString_W(SectiName, KeyName, value, filePath)
        Return i <> 0
        ' The API returns 0 when it cannot write the file, e.g. in a missing folder.
    End Function

    Public Function ReadIniValueW(ByVal SectiName As String, ByVal KeyName As String, ByVal filePath As String) As String
        Dim tmpStr As Byte()
        Dim MaxIniStrLen As Integer = 255
        ' ReDim with bound 255 makes 256 bytes, one more than the nSize passed, so the API never
        ' writes the last byte.
        ReDim tmpStr(MaxIniStrLen)
        Dim intTemp As Integer
        ' For the A function the returned count is in bytes, which GetIniString_W uses directly as
        ' its copy length.
        intTemp = GetIniString_API(SectiName, KeyName, "", tmpStr, MaxIniStrLen, filePath)
        If intTemp = 0 Then
            Return ""
        End If
        Dim strTemp As String
        strTemp = GetIniString_W(tmpStr, intTemp)
        Return strTemp

    End Function
    ''' <summary>
    ''' 截取INI返回的字符串，去掉空字符及其后的内容
    ''' </summary>
    ''' <param name="strIni"></param>
    ''' <param name="lngLength"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetIniString(ByVal strIni As String, ByVal lngLength As Integer) As String
        ' Cutting to the reported length removes the null and the unused padding. For example,
        ' "abc" + Chr(0) + spaces with length 3 gives "abc".
        strIni = strIni.Substring(0, lngLength)

        ' This is a second cut in case a null falls inside the reported length.
        Dim intIndex As Integer = strIni.IndexOf(Chr(0))

        If intIndex <> -1 Then
            strIni = strIni.Substring(0, intIndex)
        End If

        Return strIni
    End Function
    ''' <summary>
    ''' 字节数组转为字符串
    ''' </summary>
    ''' <param name="IniData">字节数组</param>
    ''' <param name="Lengthint">字符串长度，以字节为计算单位（A 函数返回的字节数）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shadows Function GetIniString_W(ByVal IniData As Byte(), ByVal Lengthint As Integer) As String
        Dim dline As Byte()
        ' Lengthint must be at least 1 here. ReadIniValueW returns early on 0, so this line never
        ' sees that case.
        ReDim dline(Lengthint - 1)
        Array.Copy(IniData, dline, Lengthint)
        ' Encoding.Default is the system ANSI code page on .NET Framework but UTF-8 on .NET Core
        ' and later. Non-ASCII text decodes as written only where it matches the code page the A
        ' function used.
        Dim str As String = System.Text.Encoding.Default.GetString(dline)
        Return str
    End Function
End Class
