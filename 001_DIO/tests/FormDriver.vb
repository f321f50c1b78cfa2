<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a shown form as a user does: finds its controls by name, clicks them, and reads and closes
''' the message boxes that its handlers show.
''' </summary>
Public Module FormDriver
    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the action and returns the text of each message box it showed, closed.</summary>
    Public Function Messages(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                        Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then
                            texts.Add(CStr(text.GetValue(box)))
                            box.Close()
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>Clicks the form's button and returns the message boxes it showed.</summary>
    Public Function Click(form As Form, button As String) As List(Of String)
        Return Messages(Sub() Find(Of Button)(form, button).PerformClick())
    End Function

    ''' <summary>Clicks a check box as a user does: it toggles and fires its Click handlers.</summary>
    Public Sub UserClick(box As CheckBox)
        GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the form's timers run for the given time.</summary>
    Public Sub Wait(milliseconds As Integer)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module
