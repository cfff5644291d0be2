' Returns True once today's date, reformatted as day/month/year and reparsed, reaches a fixed
' cutoff date; any error leaves False.
Imports Microsoft.VisualBasic
Imports System
Public Class ClsExpire
    Function Expire_Check() As Boolean
        Try
            Expire_Check = False
            If CDate(Format(Now.Date, "dd/MM/yyyy")) >= CDate("31/12/2013") Then
                Expire_Check = True
            End If
        Catch ex As Exception

        End Try

    End Function
End Class
