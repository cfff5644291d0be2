''' <summary>
''' Writes and reads settings in example.ini with clsApplicationSetting, and keeps two items in a
''' clsFormCollection.
''' </summary>
Module Example
    Sub Main()
        ' The path is made absolute because the private-profile API looks for a bare file name in
        ' the Windows directory, not in the working directory.
        Dim sFile As String = System.IO.Path.GetFullPath("example.ini")
        Dim clsApp As New UsrRegister.clsApplicationSetting

        clsApp.INIWrite(sFile, "Backup Utility", "Backup_Source_Path", "/home/user/data")
        clsApp.INIWrite(sFile, "Backup Utility", "Bakup_Silent", "1")
        Console.WriteLine("Backup_Source_Path = " & clsApp.INIRead(sFile, "Backup Utility", "Backup_Source_Path"))
        ' This key was never written, so the four-argument overload returns the given default "0".
        Console.WriteLine("Backup_Auto_Start = " & clsApp.INIRead(sFile, "Backup Utility", "Backup_Auto_Start", "0") & " (missing, default)")
        clsApp.INIDelete(sFile, "Backup Utility", "Bakup_Silent")
        ' After the delete, the three-argument overload supplies "" as the default, so this prints
        ' ''.
        Console.WriteLine("Bakup_Silent after delete = '" & clsApp.INIRead(sFile, "Backup Utility", "Bakup_Silent") & "'")

        Dim colForms As New UsrRegister.clsFormCollection
        colForms.Add(New UsrRegister.ClsFormProparty With {.pFormNm = "FrmBackup_Restore", .pFormKey = 1}, "Backup")
        colForms.Add(New UsrRegister.ClsFormProparty With {.pFormNm = "FrmSetting", .pFormKey = 2}, "Setting")
        Console.WriteLine("by key ""Setting"": " & colForms("Setting").pFormNm)
        ' Integer indexes start at 1, so position 1 is the first form added, and the count is 2.
        Console.WriteLine("by position 1: " & colForms(1).pFormNm & ", count " & colForms.Count)
    End Sub
End Module
