''' <summary>
''' Wraps a VB Collection of form-related objects, adding by key and position and looking up by key
''' or 1-based index. Add chooses the Collection.Add overload from which of Key, Before and After
''' are given; After takes precedence, so Before is ignored when both are set. Item, the default
''' property, and FormItem both return Nothing instead of raising when the key or index is missing.
''' Remove shows the error number and description in a message box rather than throwing. Clear
''' removes entries from the last index down to 1, so removals never shift indices still to be
''' visited.
''' </summary>
Public Class clsFormCollection

    Private mCol As Collection
    Const isDebug = True
    Public Sub New()

        mCol = New Collection
    End Sub
    Private Sub displayError()
        MsgBox(Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "CCollectionEx")
    End Sub
    Public Sub Add(ByRef newObj As Object, Optional ByRef Key As Object = Nothing, Optional ByRef Before As Object = Nothing, Optional ByRef After As Object = Nothing)
        Dim bAfter As Boolean, bBefore As Boolean

        bAfter = Not IsNothing(After)
        bBefore = Not IsNothing(Before)

        If IsNothing(Key) Then
            If bAfter Then
                mCol.Add(newObj, , , After)
            Else
                If bBefore Then
                    mCol.Add(newObj, , Before)
                Else
                    mCol.Add(newObj)
                End If
            End If
        Else
            If bAfter Then
                mCol.Add(newObj, Key, , After)
            Else
                If bBefore Then
                    mCol.Add(newObj, Key, Before)
                Else
                    mCol.Add(newObj, Key)
                End If
            End If
        End If
    End Sub
    Public Sub Remove(ByRef Index As Object)
        On Error Resume Next
        mCol.Remove(Index)

        If Err.Number Then
            displayError()
        End If
    End Sub
    Public Sub Clear()
        Dim i As Short
        If mCol Is Nothing Then Exit Sub
        For i = mCol.Count To 1 Step -1
            mCol.Remove(i)
        Next
    End Sub
    Default Public ReadOnly Property Item(ByVal Index As Object) As Object
        Get
            Try
                Item = mCol.Item(Index)
            Catch ex As Exception
                Item = Nothing
            End Try
        End Get

    End Property
    Public ReadOnly Property FormItem(ByVal Index As Object) As Object

        Get
            Try
                FormItem = mCol.Item(Index)
            Catch ex As Exception
                FormItem = Nothing
            End Try
        End Get
    End Property
    Public ReadOnly Property Count() As Integer

        Get
            If mCol Is Nothing Then
                Exit Property
            Else
                Count = mCol.Count
            End If
        End Get
    End Property

End Class
