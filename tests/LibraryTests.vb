Imports System.Globalization
Imports System.Threading
Imports UsrRegister

''' <summary>
''' Each test gets a fresh temporary folder through InTempDir, so default settings files never leak
''' between tests.
''' </summary>
Public Class LibraryTests
    Inherits InTempDir

    <Fact>
    Public Sub FormCollectionPlacesFindsAndRemoves()
        Dim col As New clsFormCollection
        col.Add("b", "kb")
        col.Add("a", "ka", "kb")
        ' Giving After as 1 places "c" after "a", before "b".
        col.Add("c", "kc", , 1)
        ' With no key or position, the item goes to the end.
        col.Add("d")
        ' With both Before and After, only After counts.
        col.Add("e", "ke", 1, 4)
        ' "e" follows position 4, "d", so it lands last.
        Assert.Equal({"a", "c", "b", "d", "e"}, Enumerable.Range(1, col.Count).Select(Function(i) CStr(col(i))))
        Assert.Equal("b", col("kb"))
        Assert.Equal("c", col.FormItem("kc"))
        Assert.Null(col("missing"))
        ' A missing key or an out-of-range index gives Nothing rather than an exception.
        Assert.Null(col(9))
        col.Remove("kc")
        ' Removing "c" moves "b" up to position 2.
        Assert.Equal("b", col(2))
        Assert.Equal(4, col.Count)
        col.Clear()
        Assert.Equal(0, col.Count)
    End Sub

    <Fact>
    Public Sub SettingsStoreWritesReadsAndDeletes()
        Dim clsApp As New clsApplicationSetting
        Dim sIni As String = Path.Combine(work, "settings.ini")
        clsApp.INIWrite(sIni, "First", "Key", "value")
        clsApp.INIWrite(sIni, "Second", "Key", "other")
        Assert.Equal("value", clsApp.INIRead(sIni, "First", "Key"))
        Assert.Equal("default", clsApp.INIRead(sIni, "First", "Missing", "default"))
        clsApp.INIDelete(sIni, "First", "Key")
        Assert.Equal("", clsApp.INIRead(sIni, "First", "Key"))
        clsApp.INIDelete(sIni, "Second")
        ' "First" is still listed with no keys left, and the list of section names ends with a
        ' null.
        Assert.Equal("First" & vbNullChar, clsApp.INIRead(sIni))
    End Sub

    <Fact>
    Public Sub ExpiredInADayFirstCultureBlanksFieldNames()
        Dim oldCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' The day-first culture changes how dates are read, and the test expects Expire_Check to
        ' report True under it.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        Try
            Assert.True(New ClsExpire().Expire_Check())
            Dim fld As New clsFieldProparty With {.pFldName = "Name"}
            Assert.Equal("", fld.pFldName)
        Finally
            ' The culture belongs to the whole thread, so it is put back even when an assertion
            ' fails.
            Thread.CurrentThread.CurrentCulture = oldCulture
        End Try
    End Sub
End Class
