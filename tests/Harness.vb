Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program as its own start does and drives its forms, for the tests.
''' </summary>
Friend Module Harness

    ''' <summary>Gives My.Settings a fresh store: the test run's own user.config is deleted and reread.</summary>
    Sub FreshSettings()
        Dim path As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
        If File.Exists(path) Then File.Delete(path)
        My.Settings.Reload()
    End Sub

    ''' <summary>
    ''' Runs My.Application as the program's start does, on a thread of its own: My.Application and
    ''' My.Forms belong to a thread, so each run begins with new forms. Each step runs from a one-shot
    ''' timer of its own, so a step that opens a dialog or message box lets the next step run inside
    ''' it. After the last step, the program is closed if it is still open.
    ''' </summary>
    Sub RunProgram(ParamArray steps() As Action)
        Dim failure As Exception = Nothing
        Dim ui As New Thread(
            Sub()
                Dim i As Integer = 0
                Dim runNext As Action = Nothing
                runNext = Sub()
                              Dim tick As New Windows.Forms.Timer With {.Interval = 100}
                              AddHandler tick.Tick,
                                  Sub()
                                      tick.Stop()
                                      If i = steps.Length Then
                                          Application.ExitThread()
                                          Return
                                      End If
                                      Dim current As Action = steps(i)
                                      i += 1
                                      runNext()
                                      Try
                                          current()
                                      Catch ex As Exception
                                          If failure Is Nothing Then failure = ex
                                          Application.ExitThread()
                                      End Try
                                  End Sub
                              tick.Start()
                          End Sub
                runNext()
                My.Application.Run(New String() {})
            End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        If Not ui.Join(60000) Then Throw New TimeoutException("The program did not close.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>A step that checks the text of the open message box and answers it.</summary>
    Function Answer(text As String, Optional reply As DialogResult = DialogResult.OK) As Action
        Return Sub()
                   Dim box As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.GetType().Name = "MessageBoxForm")
                   Assert.Equal(text, box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                   box.DialogResult = reply
               End Sub
    End Function

    ''' <summary>Presses the mouse on a control, as a click on it does.</summary>
    Sub MouseDown(target As Control)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

End Module
