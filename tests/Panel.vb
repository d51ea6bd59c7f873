Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the panel as a user would: raises a control's click through the control, so the form's
''' Handles clause runs, and closes the modal message boxes that a job shows.
''' </summary>
Friend Module Panel
    ''' <summary>The captions of the message boxes closed during the last Run, in order.</summary>
    Friend Shown As New List(Of String)

    ''' <summary>The program's folder (the test output, as shadow copying is off) and its stored copies.</summary>
    Friend ReadOnly Folder As String = Path.GetDirectoryName(GetType(ControlPanel).Assembly.Location)
    Friend ReadOnly Content As String = Path.Combine(Folder, "_evneriocommander_content")

    ''' <summary>
    ''' Points userprofile at a profile folder in the test output and returns the video settings
    ''' file under it that the jobs write.
    ''' </summary>
    Function UseProfile() As String
        Dim profile = Path.Combine(Folder, "profile")
        Environment.SetEnvironmentVariable("userprofile", profile)
        Return Path.Combine(profile, "AppData", "Local", "2K Games", "Mafia II", "Saves", "videoconfig.cfg")
    End Function

    ''' <summary>Writes text of its own into a stored copy, so that its copy can be told apart, and returns it.</summary>
    Function Stamp(stored As String) As String
        Dim text = Path.GetFileName(stored) & " " & Guid.NewGuid().ToString()
        File.WriteAllText(stored, text)
        Return text
    End Function

    Sub Click(control As Control)
        Dim onClick = GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        CType(onClick.CreateDelegate(GetType(Action(Of EventArgs)), control), Action(Of EventArgs))(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs action while a timer closes each open message box (Mono's MessageBoxForm), noting its
    ''' caption, and hands each visible ControlPanel to onPanel once no box is open.
    ''' </summary>
    Sub Run(action As Action, Optional onPanel As Action(Of ControlPanel) = Nothing)
        Shown.Clear()
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim open = Application.OpenForms.Cast(Of Form)().ToArray()
                    Dim boxes = open.Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                    For Each box In boxes
                        Shown.Add(box.Text)
                        box.Close()
                    Next
                    If boxes.Length = 0 AndAlso onPanel IsNot Nothing Then
                        For Each shownPanel In open.OfType(Of ControlPanel)().Where(Function(p) p.Visible)
                            onPanel(shownPanel)
                        Next
                    End If
                End Sub
            timer.Start()
            action()
        End Using
    End Sub
End Module
