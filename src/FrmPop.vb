' A small pop-up shown near the bottom-right corner of the primary screen, which suggests one
' exercise and records what the user does with it in XML files named by weekday number (0 for
' Sunday to 6 for Saturday) under the Resources folder of ErgoClock.Program.MyDocs. Load clears
' out stale files for the days after today, picks an exercise index into randNr that is not yet in
' today's done list, and shows its synopsis image. Activation starts a five-second countdown that
' ends by enabling Button2. Each button handler then uses the randNr and CompList values that Load
' left behind. Button2 logs the exercise as presented and done, Button1 logs it as presented only,
' and butMore logs it and opens the detail form. Each handler closes the pop-up when it finishes,
' and Button2 and Button1 also restart Cycle's main timer.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Resources

Public Class FrmPop
    ''' <summary>
    ''' ExList is the exercise catalogue, read from the embedded Exercises.xml in Load. CompList is
    ''' today's done list, built once in Load and extended by Button2 and butMore. PresList is read
    ''' again from disk at the start of each click handler.
    ''' </summary>
    Dim ExList As multiExercises
    Dim CompList As CompleteExercise
    Dim PresList As PresentedExercises

    ''' <summary>
    ''' One stream field is shared by every file operation, and each path closes it before the next
    ''' file is opened.
    ''' </summary>
    Dim Fs As FileStream
    Dim XSCompleteExercise As XmlSerializer
    Dim XSPresExercise As XmlSerializer
    Dim XSmultiExercises As XmlSerializer
    ''' <summary>
    ''' Index into ExList.Exercises chosen in Load, and the ID written to both the presented file
    ''' and the done file.
    ''' </summary>
    Dim randNr As Integer
    Dim countdownTimer As Timer
    ''' <summary>
    ''' Seconds left before Button2 turns into the done button. Because it is Shared, all instances
    ''' of the form read and write the same count.
    ''' </summary>
    Public Shared count As Integer


    ''' <summary>
    ''' Runs on every activation, so the countdown restarts at 5 and a new timer is created each
    ''' time the form gains focus. The timer before it is stopped, so only one counts down.
    ''' </summary>
    Private Sub FrmPop_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Try
            count = 5
            Button2.Text = "              (" & count & ")"
            If Not countdownTimer Is Nothing Then countdownTimer.Stop()
            countdownTimer = New Timer
            countdownTimer.Interval = 1000
            AddHandler countdownTimer.Tick, AddressOf countdownTimer_Tick
            countdownTimer.Enabled = True
            LogError.logError("Secondary timer started")
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fires every 1000 ms. Starting from 5, the fifth tick brings count to 0, so Button2 is
    ''' enabled about five seconds after activation.
    ''' </summary>
    Public Sub countdownTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            count = count - 1
            Button2.Text = "              (" & count & ")"
            Me.Refresh()
            ' Using <= rather than = also covers a count that has already passed zero.
            If count <= 0 Then
                LogError.logError("Secondary timer stoped")
                countdownTimer.Stop()
                ' Once the countdown ends, the image replaces the numeric text, so the text is
                ' cleared.
                Button2.Image = My.Resources.button_done_out
                Button2.Text = ""
                Button2.Enabled = True
            End If
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FrmPop_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Puts the form 35 pixels in from the bottom and right edges. For example, a 300x200
            ' form on a 1920x1080 screen gets Top = 1080-200-35 = 845 and Left = 1920-300-35 =
            ' 1585.
            Me.Top = Screen.PrimaryScreen.Bounds.Bottom - Me.Height - 35
            Me.Left = Screen.PrimaryScreen.Bounds.Right - Me.Width - 35

            ' Load the Done Exercises from Serializator
            XSCompleteExercise = New XmlSerializer(GetType(CompleteExercise))
            ' On a Wednesday this opens ExercisesDone3.xml. FileMode.Open needs the file to exist
            ' already, and if it does not, the exception goes to the Catch block, which logs it
            ' and shows a message.
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & Now.DayOfWeek & ".xml", FileMode.Open, FileAccess.Read)
            ' A zero-length file counts as having no done entries. The weekly clean-up below
            ' empties files by truncating them rather than deleting them.
            If Fs.Length <> 0 Then
                CompList = CType(XSCompleteExercise.Deserialize(Fs), CompleteExercise)
                ' If the last entry is not dated today, the file belongs to the same weekday in an
                ' earlier week. Its entries are then dropped from memory, and the next save
                ' overwrites the file.
                If CompList.CompID(CompList.CompID.Length - 1).PresDate <> Now.ToShortDateString Then
                    CompList = New CompleteExercise
                End If
            Else
                CompList = New CompleteExercise
            End If
            Fs.Close()

            ' Walks the weekdays after today up to Saturday. The loop does not run on Saturday.
            Dim laterDay As Integer = Now.DayOfWeek + 1
            ' For example, on Thursday (4) the loop handles days 5 and 6.
            Do Until laterDay > DayOfWeek.Saturday

                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & laterDay & ".xml", FileMode.Open, FileAccess.Read)
                ' A later weekday's done file is emptied whenever it has any content, with no date
                ' check.
                If Fs.Length <> 0 Then
                    Fs.Close()
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & laterDay & ".xml", FileMode.Truncate, FileAccess.Write)
                End If
                Fs.Close()

                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & laterDay & ".xml", FileMode.Open, FileAccess.Read)
                ' An empty presented file is left as it is.
                If Fs.Length <> 0 Then
                    XSPresExercise = New XmlSerializer(GetType(PresentedExercises))
                    PresList = CType(XSPresExercise.Deserialize(Fs), PresentedExercises)
                    ' A later weekday's presented file is emptied when its last entry is not dated
                    ' today, as it then holds an earlier week.
                    If PresList.PresID(PresList.PresID.Length - 1).PresDate <> Now.ToShortDateString Then
                        Fs.Close()
                        Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & laterDay & ".xml", FileMode.Truncate, FileAccess.Write)

                    End If
                End If
                Fs.Close()
                laterDay = laterDay + 1
            Loop

            XSmultiExercises = New XmlSerializer(GetType(multiExercises))
            ExList = CType(XSmultiExercises.Deserialize(Resources.GetEmbeddedFile("Exercises.xml")), multiExercises)

            Dim synopsis As Image
            ' Rnd returns a value in [0, 1), so this gives 0 to Length-1. With 10 exercises, a Rnd
            ' of 0.73 gives Int(7.3) = 7.
            randNr = CInt(Int(Rnd() * ExList.Exercises.Length))

            If Not Me.CompList.CompID Is Nothing Then
                ' The retry loop runs only while there are fewer done entries than exercises, so
                ' if the done IDs are distinct, at least one index is still free.
                If Me.CompList.CompID.Length < Me.ExList.Exercises.Length Then
                    ' The loop draws again until IDinArray returns -1 for the index.
                    Do While Me.CompList.IDinArray(randNr) <> -1
                        randNr = CInt(Int(Rnd() * ExList.Exercises.Length))
                    Loop
                    synopsis = Resources.GetEmbeddedImage(ExList.Exercises(randNr).Synopsis_ImageName)
                Else
                    ' When today's list is as long as the catalogue, the first exercise is used
                    ' instead of a random one.
                    randNr = 0
                    synopsis = Resources.GetEmbeddedImage(ExList.Exercises(randNr).Synopsis_ImageName)
                End If
            Else
                ' When nothing has been done today, the first draw stands without any check.
                synopsis = Resources.GetEmbeddedImage(ExList.Exercises(randNr).Synopsis_ImageName)
            End If

            ' If no image comes back, ExBox keeps whatever image it already had.
            If Not synopsis Is Nothing Then Me.ExBox.Image = synopsis
            Me.Refresh()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records the exercise as both presented and done, then restarts the main cycle and closes the
    ''' form. Because it uses randNr and CompList from Load, it depends on Load having run first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Try
            XSPresExercise = New XmlSerializer(GetType(PresentedExercises))
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Open, FileAccess.Read)
            ' The file was just opened successfully, so the Truncate opens below can rely on it
            ' existing.
            If Fs.Length <> 0 Then
                PresList = CType(XSPresExercise.Deserialize(Fs), PresentedExercises)
            Else
                PresList = New PresentedExercises
            End If
            Fs.Close()
            ' Array.Resize on Nothing creates a new one-element array, so the Else branch starts a
            ' fresh list.
            If Not PresList.PresID Is Nothing Then
                ' Here the first entry's date is checked, while Load checks the last. Writes in
                ' this form either append to a list whose first entry is today's or replace the
                ' list with a single entry, so a list written here holds only one date.
                If PresList.PresID(0).PresDate = Now.ToShortDateString Then
                    Array.Resize(PresList.PresID, PresList.PresID.Length + 1)
                    PresList.PresID(PresList.PresID.Length - 1) = New PresExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSPresExercise.Serialize(Fs, PresList)
                    Fs.Close()
                Else
                    ' The list is from an earlier week, so it is cut down to one slot and
                    ' overwritten with today's entry.
                    Array.Resize(PresList.PresID, 1)
                    PresList.PresID(0) = New PresExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSPresExercise.Serialize(Fs, PresList)
                    Fs.Close()
                End If
            Else
                Array.Resize(PresList.PresID, 1)
                PresList.PresID(0) = New PresExercise(randNr, Now.ToShortDateString)
                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                XSPresExercise.Serialize(Fs, PresList)
                Fs.Close()
            End If

            ' CompList is not read again here. Load left it as either today's entries or a new,
            ' empty list.
            If Not CompList.CompID Is Nothing Then
                If CompList.CompID(0).PresDate = Now.ToShortDateString Then
                    Array.Resize(CompList.CompID, CompList.CompID.Length + 1)
                    CompList.CompID(CompList.CompID.Length - 1) = New CompExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSCompleteExercise.Serialize(Fs, CompList)
                    Fs.Close()
                Else
                    Array.Resize(CompList.CompID, 1)
                    CompList.CompID(0) = New CompExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSCompleteExercise.Serialize(Fs, CompList)
                    Fs.Close()
                End If
            Else
                Array.Resize(CompList.CompID, 1)
                CompList.CompID(0) = New CompExercise(randNr, Now.ToShortDateString)
                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                XSCompleteExercise.Serialize(Fs, CompList)
                Fs.Close()
            End If

            ' Both branches end by calling Cycle.startTimer. A timer that is already running is
            ' stopped and disabled first.
            If Cycle.mainTimer.Enabled = False Then
                Cycle.startTimer()
            Else
                LogError.logError("Main timer stoped")
                Cycle.mainTimer.Stop()
                Cycle.mainTimer.Enabled = False
                Cycle.startTimer()
            End If

            Me.Close()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing without doing the exercise logs it as presented only. CompList is left unchanged, so
    ''' the same exercise can be picked again later today.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            XSPresExercise = New XmlSerializer(GetType(PresentedExercises))
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Open, FileAccess.Read)
            If Fs.Length <> 0 Then
                PresList = CType(XSPresExercise.Deserialize(Fs), PresentedExercises)
            Else
                PresList = New PresentedExercises
            End If
            Fs.Close()
            If Not PresList.PresID Is Nothing Then
                If PresList.PresID(0).PresDate = Now.ToShortDateString Then
                    Array.Resize(PresList.PresID, PresList.PresID.Length + 1)
                    PresList.PresID(PresList.PresID.Length - 1) = New PresExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSPresExercise.Serialize(Fs, PresList)
                    Fs.Close()
                Else
                    Array.Resize(PresList.PresID, 1)
                    PresList.PresID(0) = New PresExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSPresExercise.Serialize(Fs, PresList)
                    Fs.Close()
                End If
            Else
                Array.Resize(PresList.PresID, 1)
                PresList.PresID(0) = New PresExercise(randNr, Now.ToShortDateString)
                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                XSPresExercise.Serialize(Fs, PresList)
                Fs.Close()
            End If

            If Cycle.mainTimer.Enabled = False Then
                Cycle.startTimer()
            Else
                LogError.logError("Main timer stoped")
                Cycle.mainTimer.Stop()
                Cycle.mainTimer.Enabled = False
                Cycle.startTimer()
            End If
            Me.Close()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Logs the exercise as presented, then opens the detail form for it. Unlike the other two
    ''' buttons, it stops the main timer without restarting it.
    ''' </summary>
    Private Sub butMore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butMore.Click
        Try
            XSPresExercise = New XmlSerializer(GetType(PresentedExercises))
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Open, FileAccess.Read)
            If Fs.Length <> 0 Then
                PresList = CType(XSPresExercise.Deserialize(Fs), PresentedExercises)
            Else
                PresList = New PresentedExercises
            End If
            Fs.Close()
            If Not PresList.PresID Is Nothing Then
                If PresList.PresID(0).PresDate = Now.ToShortDateString Then
                    Array.Resize(PresList.PresID, PresList.PresID.Length + 1)
                    PresList.PresID(PresList.PresID.Length - 1) = New PresExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSPresExercise.Serialize(Fs, PresList)
                    Fs.Close()
                Else
                    Array.Resize(PresList.PresID, 1)
                    PresList.PresID(0) = New PresExercise(randNr, Now.ToShortDateString)
                    Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                    XSPresExercise.Serialize(Fs, PresList)
                    Fs.Close()
                End If
            Else
                Array.Resize(PresList.PresID, 1)
                PresList.PresID(0) = New PresExercise(randNr, Now.ToShortDateString)
                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesPresented" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                XSPresExercise.Serialize(Fs, PresList)
                Fs.Close()
            End If

            If Not CompList.CompID Is Nothing Then
                ' When the done list already has as many entries as there are exercises, the done
                ' file is left unchanged, but the detail form still opens.
                If CompList.CompID.Length < ExList.Exercises.Length Then
                    If CompList.CompID(0).PresDate = Now.ToShortDateString Then
                        Array.Resize(CompList.CompID, CompList.CompID.Length + 1)
                        CompList.CompID(CompList.CompID.Length - 1) = New CompExercise(randNr, Now.ToShortDateString)
                        Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                        XSCompleteExercise.Serialize(Fs, CompList)
                        Fs.Close()
                    Else
                        Array.Resize(CompList.CompID, 1)
                        CompList.CompID(0) = New CompExercise(randNr, Now.ToShortDateString)
                        Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                        XSCompleteExercise.Serialize(Fs, CompList)
                        Fs.Close()
                    End If
                End If
            Else
                Array.Resize(CompList.CompID, 1)
                CompList.CompID(0) = New CompExercise(randNr, Now.ToShortDateString)
                Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\ExercisesDone" & Now.DayOfWeek & ".xml", FileMode.Truncate, FileAccess.Write)
                XSCompleteExercise.Serialize(Fs, CompList)
                Fs.Close()
            End If

            ' The detail form shows the full-size image of the same exercise whose synopsis this
            ' pop-up displayed.
            frmEx.DetExImg.Image = Resources.GetEmbeddedImage(ExList.Exercises(randNr).Full_ImageName)

            If Cycle.mainTimer.Enabled = True Then
                LogError.logError("Main timer stoped")
                Cycle.mainTimer.Stop()
                Cycle.mainTimer.Enabled = False
            End If
            ' Closes the other secondary forms before showing the detail form with frmMain as its
            ' owner.
            frmInfo.Close()
            frmSet.Close()
            frmStats.Close()
            frmEx.Show(frmMain)
            Me.Close()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The hover and leave handlers swap the button images between their over and out versions.
    ''' </summary>
    Private Sub butMore_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles butMore.MouseHover
        butMore.Image = My.Resources.button_more_over
    End Sub

    Private Sub butMore_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles butMore.MouseLeave
        butMore.Image = My.Resources.button_more_out
    End Sub


    Private Sub Button1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.MouseHover
        Button1.Image = My.Resources.button_close_over
    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.MouseLeave
        Button1.Image = My.Resources.button_close_out
    End Sub
End Class
