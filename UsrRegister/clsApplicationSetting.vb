' Stores application settings in an INI file kept under the user's application-data folder,
' reading and writing it through the Windows profile-string API. The constructor makes sure the
' folder and an empty file exist before any other call. Every public method treats an empty
' INIPath as that default file, so callers may pass "" instead of a path. The read overloads all
' funnel into the four-argument INIRead. Both delete overloads reuse WritePrivateProfileString
' with Nothing arguments.
Imports Microsoft.VisualBasic
Imports System
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Security
Imports System.Runtime.InteropServices

Public Class clsApplicationSetting

    ''' <summary>
    ''' Folder under the roaming application-data directory; the default file name is joined to it
    ''' with a backslash wherever a path is needed.
    ''' </summary>
    Public Setting_Folder_Path As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Application Setting")
    Public Setting_File_Path As String = "Application_Info.ini"

    ''' <summary>
    ''' A failure creating the folder or file is shown in a message box rather than thrown, so the
    ''' object still constructs.
    ''' </summary>
    Public Sub New()
        Try
            If Directory.Exists(Setting_Folder_Path) = False Then
                Directory.CreateDirectory(Setting_Folder_Path)
            End If
            If File.Exists(Setting_Folder_Path & "\" & Setting_File_Path) = False Then
                ' FileMode.CreateNew makes an empty file; closing it at once releases the handle
                ' before the API opens the file.
                Dim oFile As New System.IO.FileStream(Setting_Folder_Path & "\" & Setting_File_Path, FileMode.CreateNew)
                oFile.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" _
                                                  (<MarshalAs(UnmanagedType.LPWStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpKeyName As String, _
                                                  <MarshalAs(UnmanagedType.LPWStr)> ByVal lpString As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer

    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" _
                                                  (<MarshalAs(UnmanagedType.LPWStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpKeyName As String, _
                                                  <MarshalAs(UnmanagedType.LPWStr)> ByVal lpDefault As String, ByVal lpReturnedString As String, _
                                                  ByVal nSize As Integer, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        If INIPath = "" Then
            INIPath = Setting_Folder_Path & "\" & Setting_File_Path
        End If
        ' The API fills this 1024-character buffer and returns how many characters it copied, so
        ' the result is cut to that length. A missing key yields DefaultValue. An empty value, or
        ' an empty default, gives nLength 0 and returns "".
        Dim sTmp As String = Space(1024)
        Dim nLength As Integer = GetPrivateProfileString(SectionName, KeyName, DefaultValue, sTmp, sTmp.Length, INIPath)

        If nLength > 0 Then
            Return sTmp.Substring(0, nLength)
        Else
            Return ""
        End If
    End Function

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String) As String
        If INIPath = "" Then
            INIPath = Setting_Folder_Path & "\" & Setting_File_Path
        End If
        Return INIRead(INIPath, SectionName, KeyName, "")
    End Function

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String) As String
        If INIPath = "" Then
            INIPath = Setting_Folder_Path & "\" & Setting_File_Path
        End If
        ' A Nothing key asks the API for every key name in the section, null-separated, within the
        ' same buffer.
        Return INIRead(INIPath, SectionName, Nothing, "")
    End Function

    Public Function INIRead(ByVal INIPath As String) As String
        If INIPath = "" Then
            INIPath = Setting_Folder_Path & "\" & Setting_File_Path
        End If
        ' With both section and key Nothing, the API returns every section name in the file.
        Return INIRead(INIPath, Nothing, Nothing, "")
    End Function

    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        If INIPath = "" Then
            INIPath = Setting_Folder_Path & "\" & Setting_File_Path
        End If
        ' The API adds the section or key if absent and otherwise replaces the value; its return
        ' code is discarded, so a failed write is silent.
        WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)
    End Sub

    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
        If INIPath = "" Then
            INIPath = Setting_Folder_Path & "\" & Setting_File_Path
        End If
        ' A Nothing value removes just this key.
        WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)
    End Sub

    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String)
        If INIPath = "" Then
            INIPath = Setting_Folder_Path & "\" & Setting_File_Path
        End If
        ' A Nothing key removes the whole section with all its keys.
        WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)
    End Sub

End Class
