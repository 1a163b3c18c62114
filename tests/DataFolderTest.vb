Imports System.Xml.Serialization

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a data folder of its own: the shipped Resources folder and errorLog.log copied
''' into a temporary directory that Program.MyDocs points at. Dispose disposes of the windows it left.
''' </summary>
Public MustInherit Class DataFolderTest
    Implements IDisposable

    Protected ReadOnly Today As Integer = Now.DayOfWeek

    Protected Sub New()
        ErgoClock.Program.MyDocs = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources"), Path.Combine(ErgoClock.Program.MyDocs, "Resources"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "errorLog.log"), Path.Combine(ErgoClock.Program.MyDocs, "errorLog.log"))
    End Sub

    Protected Function DataFile(ByVal name As String) As String
        Return Path.Combine(ErgoClock.Program.MyDocs, "Resources", name)
    End Function

    Protected Function Log() As String
        Return File.ReadAllText(Path.Combine(ErgoClock.Program.MyDocs, "errorLog.log"))
    End Function

    ''' <summary>Replaces one element's text in Settings.xml, e.g. Setting("TC", "true").</summary>
    Protected Sub Setting(ByVal name As String, ByVal value As String)
        Dim text As String = File.ReadAllText(DataFile("Settings.xml"))
        text = System.Text.RegularExpressions.Regex.Replace(text, "<" & name & ">.*</" & name & ">", "<" & name & ">" & value & "</" & name & ">")
        File.WriteAllText(DataFile("Settings.xml"), text)
    End Sub

    Protected Function Settings() As Settings
        Using fs As New FileStream(DataFile("Settings.xml"), FileMode.Open)
            Return CType(New XmlSerializer(GetType(Settings)).Deserialize(fs), Settings)
        End Using
    End Function

    ''' <summary>The ExIDs in a weekday file such as "ExercisesDone3.xml"; none when it is empty.</summary>
    Protected Function Records(ByVal name As String) As Integer()
        Using fs As New FileStream(DataFile(name), FileMode.Open)
            If fs.Length = 0 Then Return New Integer() {}
            If name.StartsWith("ExercisesDone") Then
                Return CType(New XmlSerializer(GetType(CompleteExercise)).Deserialize(fs), CompleteExercise).CompID.Select(Function(r) r.ExID).ToArray()
            End If
            Return CType(New XmlSerializer(GetType(PresentedExercises)).Deserialize(fs), PresentedExercises).PresID.Select(Function(r) r.ExID).ToArray()
        End Using
    End Function

    ''' <summary>Writes records dated <paramref name="day"/> into a weekday file, as FrmPop does.</summary>
    Protected Sub WriteRecords(ByVal name As String, ByVal day As Date, ByVal ParamArray exIDs As Integer())
        Using fs As New FileStream(DataFile(name), FileMode.Truncate)
            If name.StartsWith("ExercisesDone") Then
                Call New XmlSerializer(GetType(CompleteExercise)).Serialize(fs, New CompleteExercise(exIDs.Select(Function(id) New CompExercise(id, day.ToShortDateString)).ToArray()))
            Else
                Call New XmlSerializer(GetType(PresentedExercises)).Serialize(fs, New PresentedExercises(exIDs.Select(Function(id) New PresExercise(id, day.ToShortDateString)).ToArray()))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Asks the window manager to activate the form, as a click on it would, and waits for it.
    ''' </summary>
    Protected Sub Activate(ByVal form As Form)
        form.Activate()
        Dim start As Date = Now
        Do Until Form.ActiveForm Is form OrElse (Now - start).TotalSeconds > 5
            Application.DoEvents()
        Loop
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            open.Dispose()
        Next
        If Cycle.mainTimer IsNot Nothing Then Cycle.mainTimer.Stop()
    End Sub
End Class
