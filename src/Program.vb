Imports System.IO

''' <summary>
''' Start of the program, and the values that the other classes share.
''' </summary>
Public Module Program
    ''' <summary>
    ''' Folder that holds Resources\Settings.xml, the weekday files and errorLog.log.
    ''' </summary>
    Public MyDocs As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ErgoClock"
    ''' <summary>
    ''' Date and time of the last keyboard or mouse activity. Hook sets it and Cycle reads it.
    ''' </summary>
    Public PC_Event As Date

    Public Sub Main()
        ' On the first start the shipped data is copied into MyDocs.
        If Not Directory.Exists(MyDocs) Then
            My.Computer.FileSystem.CopyDirectory(Application.StartupPath & "\Resources", MyDocs & "\Resources")
            File.Copy(Application.StartupPath & "\errorLog.log", MyDocs & "\errorLog.log")
        End If
        Hook.HookEvents()
        Cycle.startTimer()
        Application.Run(My.Forms.frmMain)
    End Sub
End Module
