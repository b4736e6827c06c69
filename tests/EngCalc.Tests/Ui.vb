Imports System.Reflection

''' <summary>
''' Drives EngCalc as a user would: picks an entry on a new frmMain, works the calculator it opens
''' while that is shown, and answers each message box with OK, keeping its text in Messages.
''' </summary>
Public Module Ui

    Public Messages As New List(Of String)

    Public Sub OpenEntry(Of T As Form)(ByVal idx As Integer, ByVal act As Action(Of T))
        Dim main As New frmMain
        Dim failure As Exception = Nothing
        Dim opener As New Timer With {.Interval = 20}
        Dim answerer As New Timer With {.Interval = 20}
        AddHandler opener.Tick, Sub()
                                    opener.Stop()
                                    Dim dlg As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                    Try
                                        act(DirectCast(dlg, T))
                                    Catch ex As Exception
                                        failure = ex
                                    End Try
                                    dlg.Close()
                                End Sub
        AddHandler answerer.Tick, Sub()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                          If f.GetType().Name = "MessageBoxForm" Then
                                              Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                              f.Close()
                                          End If
                                      Next
                                  End Sub
        Messages.Clear()
        main.Show()
        main.lstCalc.SelectedIndex = idx
        opener.Start()
        answerer.Start()
        Raise(main.lstCalc, "OnClick", EventArgs.Empty)
        opener.Dispose()
        answerer.Dispose()
        main.Close()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>A tap on an on-screen key: the mouse button goes down and up on it.</summary>
    Public Sub Tap(ByVal key As Control)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
        Raise(key, "OnMouseDown", e)
        Raise(key, "OnMouseUp", e)
    End Sub

    ''' <summary>A key typed into a box: False when the box's KeyPress handler refuses it.</summary>
    Public Function KeyKept(ByVal box As TextBox, ByVal ch As Char) As Boolean
        Dim e As New KeyPressEventArgs(ch)
        Raise(box, "OnKeyPress", e)
        Return Not e.Handled
    End Function

    Private Sub Raise(ByVal ctl As Control, ByVal name As String, ByVal e As EventArgs)
        ctl.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(ctl, New Object() {e})
    End Sub

End Module
