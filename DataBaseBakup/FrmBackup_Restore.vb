''' <summary>
''' A form that copies a whole folder tree from a source folder to a destination folder, either as a
''' backup or as a restore, depending on which tab is selected. Load fills the path boxes and option
''' checkboxes from the "Backup Utility" settings section. The Save and Clear buttons write those
''' settings back. The backup button and the timer both go through CopyDirectory, which walks the
''' tree recursively. Tab changes update iTab_Frame, which decides whether a click backs up,
''' restores or does nothing. When auto start is on, the timer runs one quiet backup and then closes
''' the form.
''' </summary>
Public Class FrmBackup_Restore
    ''' <summary>
    ''' Base folder that get_FilePath joins file names onto.
    ''' </summary>
    Private sWeigh_Path As String
    Private iCount As Integer
    ''' <summary>
    ''' Set by CopyDirectory once the dated subfolder has been added, and reset by btnBackup_Click
    ''' so that each click can add it again.
    ''' </summary>
    Private bln_Folder As Boolean = False
    ''' <summary>
    ''' Settings store for every path and option key, all kept in the "Backup Utility" section; it
    ''' is released when the form closes.
    ''' </summary>
    Private clsApp As New UsrRegister.clsApplicationSetting

    ''' <summary>
    ''' Mirrors the selected tab. The enum values equal the tab page indexes, so Load uses the value
    ''' directly as SelectedIndex and Main_Tab_Selected compares TabPageIndex against them.
    ''' </summary>
    Private iTab_Frame As TAB_Frame = TAB_Frame.Backup
    Public Enum TAB_Frame
        Backup = 0
        Restore = 1
        Setting = 2
    End Enum

    Private Sub FrmBackup_Restore_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            clsApp = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmBackup_Restore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If today is past this fixed date, a message is shown and End stops the whole program
            ' before any setting is loaded.
            Dim dExpire_Date As Date = "30/12/2011"
            If dExpire_Date < Now.Date Then
                MsgBox("its free for use, this Version is Expire, for new version please contact on : john.sample@example.com ")
                End
            End If

            Me.Main_Tab.SelectedIndex = iTab_Frame

            Me.txtBackup_Source_Path.Text = clsApp.INIRead("", "Backup Utility", "Backup_Source_Path", "")
            Me.txtBackup_Dest_Path.Text = clsApp.INIRead("", "Backup Utility", "Backup_Destination_Path", "")

            Me.txtRestore_Source_Path.Text = clsApp.INIRead("", "Backup Utility", "Restore_Source_Path", "")
            Me.txtRestore_Dest_Path.Text = clsApp.INIRead("", "Backup Utility", "Restore_Destination_Path", "")

            ' These keys hold the CheckState numbers that btnSave_Click writes. They default to
            ' Unchecked when a key is missing.
            Me.chk_Backup_Auto_Start.Checked = clsApp.INIRead("", "Backup Utility", "Backup_Auto_Start", CheckState.Unchecked)
            Me.chk_Backup_With_Date_Folder.Checked = clsApp.INIRead("", "Backup Utility", "Backup_With_Date_Folder", CheckState.Unchecked)
            Me.chk_Bakup_Silent.Checked = clsApp.INIRead("", "Backup Utility", "Bakup_Silent", CheckState.Unchecked)

            ' Auto start only arms the timer here; Timer1_Tick performs the backup and closes the
            ' form.
            If chk_Backup_Auto_Start.Checked Then
                Timer1.Enabled = True
            End If
            lbl1.Text = "PRovide By : Northwind Labs"
            lbl2.Text = " Developed By : John Sample" & vbCrLf & _
                        " Email : john.sample@example.com" & vbCrLf & _
                        " Mob : 00 00000 00000" & vbCrLf & _
                        " Web : www.northwindlabs.example"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Function Get_Image_Path() As Boolean

    End Function

    ''' <summary>
    ''' Returns True after copying everything and False when the user cancels the overwrite prompt.
    ''' Recursive calls for subfolders pass bQuiet True, so only the top-level call can prompt. A
    ''' missing source throws DirectoryNotFoundException for the caller to catch.
    ''' </summary>
    Public Function CopyDirectory(ByVal Src As String, ByVal Dest As String, Optional ByVal bQuiet As Boolean = False) As Boolean
        Dim Entries As String()
        Dim sItem As String
        ' The date folder is added when this option is on and Dest is the backup destination,
        ' so not on restore. bln_Folder keeps recursive calls from adding it again.
        If chk_Backup_With_Date_Folder.Checked AndAlso Me.txtBackup_Dest_Path.Text <> "" AndAlso Dest = Me.txtBackup_Dest_Path.Text Then
            If Not bln_Folder Then
                ' Day, month and year are padded, e.g. 5 March 2011 gives "05032011".
                Dim date_Folder As String = Now.Date.ToString("ddMMyyyy")
                Dest &= "\" & date_Folder & "\"
                If Not System.IO.Directory.Exists(Dest) Then
                    System.IO.Directory.CreateDirectory(Dest)
                End If
                bln_Folder = True
            End If
        End If

        ' This check comes after the dated destination folder has been created, so a missing
        ' source can still leave an empty dated folder behind.
        If Not System.IO.Directory.Exists(Src) Then
            Throw New System.IO.DirectoryNotFoundException("The directory " & _
            Src & " does not exists")
        End If

        If Not chk_Bakup_Silent.Checked Then
            ' Cancelling leaves the function without a Return, so it gives False, and
            ' btnBackup_Click reports that as an error copying directory.
            If System.IO.Directory.Exists(Dest) AndAlso Not bQuiet Then
                If MessageBox.Show("directory " & Dest & " already exists." & System.Environment.NewLine & _
                "If you continue, " & "any files with the same name will be overwritten", "Continue?", _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = _
                  DialogResult.Cancel Then
                    Exit Function
                End If
            End If
        End If


        ' Adds a trailing separator so that joining a file name forms a child path. For example,
        ' "D:\Bk" becomes "D:\Bk\", and the file "a.mdf" then lands at "D:\Bk\a.mdf". A dated path
        ' already ends with "\", so nothing is appended to it.
        If Not Dest.Substring((Dest.Length - 1), 1) = _
        System.IO.Path.DirectorySeparatorChar Then
            Dest &= System.IO.Path.DirectorySeparatorChar
        End If
        If Not System.IO.Directory.Exists(Dest) Then
            System.IO.Directory.CreateDirectory(Dest)
        End If
        Entries = System.IO.Directory.GetFileSystemEntries(Src)
        For Each sItem In Entries
            If System.IO.Directory.Exists(sItem) Then
                ' The result of the recursive call is ignored. A nested cancel cannot occur
                ' anyway, because bQuiet is True there.
                CopyDirectory(sItem, Dest & System.IO.Path.GetFileName(sItem), True)
            Else
                ' An existing target file is deleted before the copy, even though Copy is also
                ' told to overwrite.
                If System.IO.File.Exists(Dest & System.IO.Path.GetFileName(sItem)) Then
                    System.IO.File.Delete(Dest & System.IO.Path.GetFileName(sItem))
                End If
                System.IO.File.Copy(sItem, Dest & _
                System.IO.Path.GetFileName(sItem), True)
            End If
        Next


        Return True
    End Function

    ''' <summary>
    ''' Maps an extension, compared in lower case, to a subfolder of sWeigh_Path. For example,
    ''' ".RPT" with "a.rpt" gives sWeigh_Path &amp; "\Reports\a.rpt". Any unlisted extension returns
    ''' "".
    ''' </summary>
    Private Function get_FilePath(ByVal sExtension As String, ByVal sFileName As String) As String
        get_FilePath = ""
        Try
            Select Case LCase(sExtension)
                Case ".exe", ".dll"
                    get_FilePath = sWeigh_Path & "\" & sFileName
                Case ".rpt"
                    get_FilePath = sWeigh_Path & "\Reports\" & sFileName
                Case ".sql"
                    get_FilePath = sWeigh_Path & "\Script\" & sFileName
                Case ".ico"
                    get_FilePath = sWeigh_Path & "\Form Icon\" & sFileName
                Case Else
            End Select
        Catch ex As Exception
        End Try
    End Function

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Dim sFileName As String = String.Empty
        ' Without this reset, a second backup in the same session would skip the dated subfolder.
        bln_Folder = False
        ' On the Setting tab neither branch runs, so the click does nothing.
        If iTab_Frame = TAB_Frame.Backup Then
            Try
                ' The form closes after either outcome, but not after an exception, because Close
                ' is skipped and the form stays open showing the message.
                If CopyDirectory(Me.txtBackup_Source_Path.Text, Me.txtBackup_Dest_Path.Text) Then
                    If Not chk_Bakup_Silent.Checked Then
                        MessageBox.Show("Bakup Process Successfully Done.")
                    End If
                Else
                    If Not chk_Bakup_Silent.Checked Then
                        MessageBox.Show("Error copying directory")
                    End If
                End If
                Me.Close()
            Catch ex As Exception
                ' sFileName is never assigned, so this message always shows an empty file name.
                MsgBox(" File Name :" & sFileName & "     ,Massage : " & ex.Message)
            End Try
        ElseIf iTab_Frame = TAB_Frame.Restore Then
            Try
                ' Unlike backup, restore shows its result messages even when the silent option is
                ' checked.
                If CopyDirectory(Me.txtRestore_Source_Path.Text, Me.txtRestore_Dest_Path.Text) Then
                    MessageBox.Show("Restore Process Successfully Done.")
                Else
                    MessageBox.Show("Error copying directory")
                End If
                Me.Close()
            Catch ex As Exception
                MsgBox(" File Name :" & sFileName & "     ,Massage : " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the chosen folder, or "" when the dialog is cancelled or fails. Because of this, the
    ''' calling buttons clear their text box when the user cancels.
    ''' </summary>
    Private Function Open_Folder_Dialog(ByVal sOld_Path As String) As String
        Dim sFolderPath As String = ""
        Try
            Dim oDLG As FolderBrowserDialog = New FolderBrowserDialog
            oDLG.SelectedPath = sOld_Path
            If oDLG.ShowDialog = DialogResult.OK Then
                sFolderPath = oDLG.SelectedPath
            End If
        Catch ex As Exception
        End Try
        Return sFolderPath
    End Function

    Private Sub btnBackup_Source_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup_Source_B.Click
        txtBackup_Source_Path.Text = Open_Folder_Dialog(txtBackup_Source_Path.Text)
    End Sub

    Private Sub btnBackup_Dest_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup_Dest_B.Click
        txtBackup_Dest_Path.Text = Open_Folder_Dialog(txtBackup_Dest_Path.Text)
    End Sub

    Private Sub btnRestore_Source_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore_Source_B.Click
        txtRestore_Source_Path.Text = Open_Folder_Dialog(txtRestore_Source_Path.Text)
    End Sub

    Private Sub btnRestore_Dest_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore_Dest_B.Click
        txtRestore_Dest_Path.Text = Open_Folder_Dialog(txtRestore_Dest_Path.Text)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' CheckState is stored as its enum number, and Load reads these three keys back into
        ' Checked.
        clsApp.INIWrite("", "Backup Utility", "Backup_Auto_Start", chk_Backup_Auto_Start.CheckState)
        clsApp.INIWrite("", "Backup Utility", "Backup_With_Date_Folder", chk_Backup_With_Date_Folder.CheckState)
        clsApp.INIWrite("", "Backup Utility", "Bakup_Silent", chk_Bakup_Silent.CheckState)

        clsApp.INIWrite("", "Backup Utility", "Backup_Source_Path", txtBackup_Source_Path.Text)
        clsApp.INIWrite("", "Backup Utility", "Backup_Destination_Path", txtBackup_Dest_Path.Text)

        clsApp.INIWrite("", "Backup Utility", "Restore_Source_Path", txtRestore_Source_Path.Text)
        clsApp.INIWrite("", "Backup Utility", "Restore_Destination_Path", txtRestore_Dest_Path.Text)

        MsgBox(" Setting Saved Successfully...")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the settings of the current tab are cleared, both on screen and in the store.
    ''' </summary>
    Private Sub btnClear_Path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Path.Click
        Dim sMassage As String = ""
        If iTab_Frame = TAB_Frame.Backup Then
            txtBackup_Dest_Path.Text = ""
            txtBackup_Source_Path.Text = ""
            clsApp.INIWrite("", "Backup Utility", "Backup_Source_Path", "")
            clsApp.INIWrite("", "Backup Utility", "Backup_Destination_Path", "")
            sMassage = "Clear Backup Setting"
        ElseIf iTab_Frame = TAB_Frame.Restore Then
            txtRestore_Dest_Path.Text = ""
            txtRestore_Source_Path.Text = ""
            clsApp.INIWrite("", "Backup Utility", "Restore_Source_Path", "")
            clsApp.INIWrite("", "Backup Utility", "Restore_Destination_Path", "")
            sMassage = "Clear Restore Setting"

        ElseIf iTab_Frame = TAB_Frame.Setting Then
            chk_Backup_Auto_Start.Checked = False
            chk_Backup_With_Date_Folder.Checked = False
            chk_Bakup_Silent.Checked = False
            clsApp.INIWrite("", "Backup Utility", "Backup_Auto_Start", CheckState.Unchecked)
            clsApp.INIWrite("", "Backup Utility", "Backup_With_Date_Folder", CheckState.Unchecked)
            clsApp.INIWrite("", "Backup Utility", "Bakup_Silent", CheckState.Unchecked)
            sMassage = "Clear Setting"
        End If

        ' sMassage stays "" only when no branch matched, so no message is shown in that case.
        If sMassage <> "" Then
            MsgBox(sMassage)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled first so that the backup runs once, however many ticks arrive.
        If Timer1.Enabled Then
            Timer1.Enabled = False
            If chk_Backup_Auto_Start.Checked Then
                ' bQuiet is True, so no overwrite prompt appears; an error is shown.
                Try
                    ' Exceptions are shown even when the silent option is on.
                    CopyDirectory(Me.txtBackup_Source_Path.Text, Me.txtBackup_Dest_Path.Text, True)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
            ' The form closes after the tick whether or not a backup ran.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps iTab_Frame in step with the visible tab, because btnBackup_Click and
    ''' btnClear_Path_Click both branch on it.
    ''' </summary>
    Private Sub Main_Tab_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Main_Tab.Selected
        Select Case e.TabPageIndex
            Case TAB_Frame.Backup
                iTab_Frame = TAB_Frame.Backup
                btnBackup.Text = "Backup"

            Case TAB_Frame.Restore
                iTab_Frame = TAB_Frame.Restore
                btnBackup.Text = "Restore"

            Case TAB_Frame.Setting
                iTab_Frame = TAB_Frame.Setting
                btnBackup.Text = "None"
        End Select
    End Sub


End Class
