<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test in a new temporary working directory, which also stands for the user's
''' application data folder, where clsApplicationSetting puts its default settings file, and
''' closes the message boxes that the form's jobs open.
''' </summary>
Public MustInherit Class InTempDir
    Implements IDisposable

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Protected ReadOnly work As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Protected Sub New()
        Environment.CurrentDirectory = work
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", work)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = oldDir
        Directory.Delete(work, True)
    End Sub

    ''' <summary>Runs the action, closing (so cancelling) each message box it opens; returns how many.</summary>
    Protected Shared Function Answer(ByVal action As Action) As Integer
        Dim closed As Integer = 0
        Dim oTimer As New Timer With {.Interval = 50}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then f.Close() : closed += 1
                                    Next
                                End Sub
        oTimer.Start()
        action()
        oTimer.Stop()
        Return closed
    End Function
End Class
