Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Statistics: for each weekday, how many exercises were presented and how many completed.
''' </summary>
Public Class frmStats
    Dim Fs As FileStream
    Dim XSPresExercise As XmlSerializer
    Dim XSCompleteExercise As XmlSerializer

    ''' <summary>
    ''' Reads the weekday files on load and again on every activation, so the window shows what was
    ''' recorded since. Saturday and Sunday are left out, as the pop-up never shows then.
    ''' </summary>
    Private Sub frmStats_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load, Me.Activated
        Try
            XSPresExercise = New XmlSerializer(GetType(PresentedExercises))
            XSCompleteExercise = New XmlSerializer(GetType(CompleteExercise))
            lvStats.Items.Clear()
            For d As Integer = DayOfWeek.Monday To DayOfWeek.Friday
                ' An empty file means nothing is recorded for that day.
                Dim presented As Integer = 0
                Dim completed As Integer = 0
                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & d & ".xml", FileMode.Open, FileAccess.Read)
                If Fs.Length <> 0 Then presented = CType(XSPresExercise.Deserialize(Fs), PresentedExercises).PresID.Length
                Fs.Close()
                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & d & ".xml", FileMode.Open, FileAccess.Read)
                If Fs.Length <> 0 Then completed = CType(XSCompleteExercise.Deserialize(Fs), CompleteExercise).CompID.Length
                Fs.Close()
                lvStats.Items.Add(New ListViewItem(New String() {CType(d, DayOfWeek).ToString, presented, completed}))
            Next
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub butSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSettings.Click
        Try
            My.Forms.frmSet.Show(My.Forms.frmMain)
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub butInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butInfo.Click
        Try
            My.Forms.frmInfo.Show(My.Forms.frmMain)
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
