' Dialogs: answers the modal dialogs that code under test opens (Mono WinForms, tests' own thread).
'
'   Dim shown As List(Of String) = Dialogs.Answer(Sub() Intro.Button3.PerformClick(), "Yes")
'
' Runs the action; each modal dialog it opens (nested ones too) takes the next answer in order:
'   - a DialogResult name ("Yes", "No", "OK", "Cancel", ...) clicks that result in a MsgBox/MessageBox
'     or file dialog;
'   - anything else is a file path: an OpenFileDialog/SaveFileDialog gets it as FileName and OK.
' Returns the texts of the message boxes shown, in order. Fails the test when a dialog opens with no
' answer left (it is cancelled so nothing hangs) or when answers are left over.
' Mono only: it finds the dialogs' forms in Application.OpenForms and reads Mono's private fields.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Dialogs

    Public Function Answer(action As Action, ParamArray answers As String()) As List(Of String)
        Dim left As New Queue(Of String)(answers)
        Dim shown As New List(Of String)
        Dim unexpected As New List(Of String)
        Dim done As New List(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                    If Not f.Visible Then Continue For
                    ' An answer given before the dialog went modal is given again.
                    If done.Contains(f) Then f.DialogResult = f.DialogResult : Continue For
                    Dim text = Field(f, "msgbox_text")?.GetValue(f)
                    Dim fileDialog = TryCast(Field(f, "owner")?.GetValue(f), FileDialog)
                    If text Is Nothing AndAlso fileDialog Is Nothing Then Continue For
                    done.Add(f)
                    If text IsNot Nothing Then shown.Add(CStr(text))
                    If left.Count = 0 Then
                        unexpected.Add(If(CStr(text), f.Text))
                        f.DialogResult = DialogResult.Cancel
                    Else
                        Dim a = left.Dequeue()
                        Dim result As DialogResult
                        If [Enum].TryParse(a, result) Then
                            f.DialogResult = result
                        Else
                            fileDialog.FileName = a
                            Field(fileDialog, "disable_form_closed_event").SetValue(fileDialog, True)
                            f.DialogResult = DialogResult.OK
                        End If
                    End If
                    Exit For
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If unexpected.Count > 0 Then Throw New Xunit.Sdk.XunitException("Unanswered dialog: " & String.Join(" | ", unexpected))
        If left.Count > 0 Then Throw New Xunit.Sdk.XunitException("No dialog took: " & String.Join(", ", left))
        Return shown
    End Function

    Private Function Field(o As Object, name As String) As Reflection.FieldInfo
        Dim t = o.GetType()
        While t IsNot Nothing
            Dim fi = t.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If fi IsNot Nothing Then Return fi
            t = t.BaseType
        End While
        Return Nothing
    End Function

End Module
