Imports Data_Base_Bakup

''' <summary>
''' The window's jobs, on a FrmBackup_Restore created with New and never shown, so Load and its
''' expiry check never run. Events are raised on the controls that the Handles clauses name.
''' </summary>
Public Class FormTests
    Inherits InTempDir

    ''' <summary>
    ''' VB runs field initializers after the base constructor, so InTempDir has already switched to
    ''' the temporary folder when this form, src and dest are created, once for each test instance.
    ''' </summary>
    Private ReadOnly frm As New FrmBackup_Restore
    Private ReadOnly src As String = Path.Combine(work, "src")
    Private ReadOnly dest As String = Path.Combine(work, "dest")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(src, "sub"))
        File.WriteAllText(Path.Combine(src, "a.txt"), "a")
        File.WriteAllText(Path.Combine(src, "sub", "b.txt"), "b")
    End Sub

    ''' <summary>
    ''' Part returns the named non-public instance property of the form as Object, so callers use
    ''' late binding, as in Part(...).Checked. An unknown name throws instead of returning Nothing.
    ''' </summary>
    Private Function Part(ByVal name As String) As Object
        Return GetType(FrmBackup_Restore).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>
    ''' Raise calls the control's protected On... method by reflection. That raises the event, so
    ''' the form's Handles-clause handlers run as they would for a user's action.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal handler As String, ByVal e As EventArgs)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Sub SelectTab(ByVal index As Integer)
        Dim tab As TabControl = Part("Main_Tab")
        ' OnSelected only raises Selected and leaves SelectedIndex unchanged, so the form learns
        ' the tab only from these event arguments.
        Raise(tab, "OnSelected", New TabControlEventArgs(tab.TabPages(index), index, TabControlAction.Selected))
    End Sub

    ''' <summary>
    ''' The result is the number of message boxes that appeared during the click and were closed.
    ''' </summary>
    Private Function Click(ByVal button As String) As Integer
        Return Answer(Sub() Raise(Part(button), "OnClick", EventArgs.Empty))
    End Function

    ''' <summary>Turns auto start on and raises Timer1's tick; returns how many message boxes it opened.</summary>
    Private Function AutoStartTick() As Integer
        Part("chk_Backup_Auto_Start").Checked = True
        Dim oTimer As Timer = Part("Timer1")
        oTimer.Enabled = True
        ' The tick runs inside Answer, so any message box it opens is closed and counted.
        Return Answer(Sub() Raise(oTimer, "OnTick", EventArgs.Empty))
    End Function

    ''' <summary>
    ''' Stored returns values in this order, and the tests compare whole arrays against it, so the
    ''' order must not change.
    ''' </summary>
    Private Shared ReadOnly Keys As String() = {"Backup_Source_Path", "Backup_Destination_Path", "Restore_Source_Path",
        "Restore_Destination_Path", "Backup_Auto_Start", "Backup_With_Date_Folder", "Bakup_Silent"}

    ''' <summary>The seven settings as Load reads them from the settings file.</summary>
    Private Shared Function Stored() As String()
        Dim clsApp As New UsrRegister.clsApplicationSetting
        ' The empty path sends each read to the default settings file, which sits under this
        ' test's temporary folder.
        Return Keys.Select(Function(k) clsApp.INIRead("", "Backup Utility", k)).ToArray()
    End Function

    <Fact>
    Public Sub BackupCopiesTheTreeAndCloses()
        frm.txtBackup_Source_Path.Text = src
        frm.txtBackup_Dest_Path.Text = dest
        Part("chk_Bakup_Silent").Checked = True
        ' With silent mode on, a successful backup opens no message box at all.
        Assert.Equal(0, Click("btnBackup"))
        Assert.Equal("a", File.ReadAllText(Path.Combine(dest, "a.txt")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(dest, "sub", "b.txt")))
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub BackupWithDateFolderCopiesUnderTheDateFolder()
        frm.txtBackup_Source_Path.Text = src
        frm.txtBackup_Dest_Path.Text = dest
        Part("chk_Bakup_Silent").Checked = True
        Part("chk_Backup_With_Date_Folder").Checked = True
        Click("btnBackup")
        ' The folder name is a two-digit day, a two-digit month and a four-digit year with no
        ' separators. A run that crosses midnight could produce a different name.
        Dim dateFolder As String = dest & "\" & Now.ToString("ddMMyyyy") & "\"
        Assert.True(File.Exists(Path.Combine(dateFolder, "sub", "b.txt")))
        ' Nothing sits at the destination root, so the whole tree went only under the date folder.
        Assert.False(File.Exists(Path.Combine(dest, "a.txt")))
    End Sub

    <Fact>
    Public Sub CancelAtTheOverwritePromptCopiesNothing()
        Directory.CreateDirectory(dest)
        frm.txtBackup_Source_Path.Text = src
        frm.txtBackup_Dest_Path.Text = dest
        ' The prompt, then "Error copying directory".
        Assert.Equal(2, Click("btnBackup"))
        Assert.Empty(Directory.GetFileSystemEntries(dest))
    End Sub

    <Fact>
    Public Sub RestoreCopiesTheRestoreSource()
        ' The enum value serves as the tab index, and selecting Restore relabels the shared action
        ' button.
        SelectTab(FrmBackup_Restore.TAB_Frame.Restore)
        Assert.Equal("Restore", Part("btnBackup").Text)
        frm.txtRestore_Source_Path.Text = src
        frm.txtRestore_Dest_Path.Text = dest
        ' The date folder is for backups only.
        Part("chk_Backup_With_Date_Folder").Checked = True
        frm.txtBackup_Dest_Path.Text = Path.Combine(work, "backup")
        ' Exactly one box appears even though the backup silent flag and date folder are set.
        Assert.Equal(1, Click("btnBackup"))
        Assert.True(File.Exists(Path.Combine(dest, "sub", "b.txt")))
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub EmptySourceShowsAnErrorAndKeepsTheWindow()
        frm.txtBackup_Dest_Path.Text = dest
        Part("chk_Bakup_Silent").Checked = True
        ' Even in silent mode the empty-source error is shown, no destination is created, and the
        ' window stays open.
        Assert.Equal(1, Click("btnBackup"))
        Assert.False(Directory.Exists(dest))
        Assert.False(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub AutoStartTickCopiesQuietlyAndCloses()
        Directory.CreateDirectory(dest)
        frm.txtBackup_Source_Path.Text = src
        frm.txtBackup_Dest_Path.Text = dest
        ' The destination already exists, yet the auto-start path opens no overwrite prompt and no
        ' other box.
        Assert.Equal(0, AutoStartTick())
        Assert.True(File.Exists(Path.Combine(dest, "sub", "b.txt")))
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub AutoStartTickWithMissingSourceShowsTheErrorAndCloses()
        frm.txtBackup_Source_Path.Text = Path.Combine(work, "missing")
        frm.txtBackup_Dest_Path.Text = dest
        ' On the auto-start path, the error box still appears and the form closes anyway.
        Assert.Equal(1, AutoStartTick())
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveSettingStoresTheSevenKeys()
        frm.txtBackup_Source_Path.Text = src
        frm.txtBackup_Dest_Path.Text = dest
        frm.txtRestore_Source_Path.Text = "restore from"
        frm.txtRestore_Dest_Path.Text = "restore to"
        Part("chk_Backup_Auto_Start").Checked = True
        Part("chk_Bakup_Silent").Checked = True
        Assert.Equal(1, Click("btnSave"))
        ' Check boxes are stored as "1" or "0", so the unchecked date-folder box becomes "0".
        Assert.Equal({src, dest, "restore from", "restore to", "1", "0", "1"}, Stored())
    End Sub

    <Fact>
    Public Sub ClearBlanksTheSelectedTabsSettings()
        Dim clsApp As New UsrRegister.clsApplicationSetting
        For Each sKey As String In Keys
            ' Every key is seeded with "1" so that each clear shows up as a changed value.
            clsApp.INIWrite("", "Backup Utility", sKey, "1")
        Next
        frm.txtBackup_Source_Path.Text = src
        frm.txtBackup_Dest_Path.Text = dest
        Click("btnClear_Path")
        Assert.Equal("", frm.txtBackup_Source_Path.Text & frm.txtBackup_Dest_Path.Text)
        ' On the initial tab, only the two backup paths are blanked, in both the text boxes and
        ' the file.
        Assert.Equal({"", "", "1", "1", "1", "1", "1"}, Stored())

        Part("chk_Backup_Auto_Start").Checked = True
        Part("chk_Bakup_Silent").Checked = True
        SelectTab(FrmBackup_Restore.TAB_Frame.Setting)
        Click("btnClear_Path")
        Assert.False(Part("chk_Backup_Auto_Start").Checked OrElse Part("chk_Bakup_Silent").Checked)
        ' The Setting tab unchecks the boxes and writes "0" for all three flags, including the
        ' date-folder flag that was never checked on screen. The restore paths keep "1".
        Assert.Equal({"", "", "1", "1", "0", "0", "0"}, Stored())
    End Sub
End Class
