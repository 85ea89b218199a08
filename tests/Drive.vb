''' <summary>
''' Drives Form1 through its controls' own events, as a user's clicks and drags do, so that the
''' form's Handles clauses run.
''' </summary>
Module Drive
    Function Open() As Form1
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        Try
            GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {e})
        Catch ex As Reflection.TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    Sub Down(ByVal c As Control, ByVal x As Integer, ByVal y As Integer, Optional ByVal b As MouseButtons = MouseButtons.Left)
        Raise(c, "OnMouseDown", New MouseEventArgs(b, 1, x, y, 0))
    End Sub

    Sub Move(ByVal c As Control, ByVal x As Integer, ByVal y As Integer, ByVal b As MouseButtons)
        Raise(c, "OnMouseMove", New MouseEventArgs(b, 1, x, y, 0))
    End Sub

    Sub Click(ByVal c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Clicks "save" on the "остальное" tab and returns the text it writes.</summary>
    Function Saved(ByVal f As Form1) As String
        Click(f.Button1)
        Return f.RichTextBox1.Text
    End Function
End Module
