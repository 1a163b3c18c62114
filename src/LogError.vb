' Keeps a running log file under ErgoClock.Program.MyDocs by reading the whole existing file
' through getErrorLog and rewriting it with one timestamped entry added at the end.
Imports System.IO
Public Class LogError
    Public Shared Fs As FileStream
    Public Shared Sub logError(ByVal errStr As String)
        Try
            ' The writer below overwrites the file, so the old content must be read first and
            ' written back.
            Dim oldLog As String = getErrorLog
            Dim sWrite As New StreamWriter(ErgoClock.Program.MyDocs & "\errorLog.log")
            sWrite.WriteLine(oldLog)
            sWrite.WriteLine(Now & " - " & errStr)
            sWrite.Close()
            'Creates the File along with recreating the previous logs
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Shared Function getErrorLog() As String
        Try
            Dim sRead As New StreamReader(ErgoClock.Program.MyDocs & "\errorLog.log")
            Dim content As String = sRead.ReadToEnd
            sRead.Close()
            Return content
        Catch ex As Exception
            MsgBox(ex.Message)
            Return ""
        End Try
    End Function
End Class
