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
        DeleteSettingsFile()
        My.Settings.Reload()
    End Sub

    Sub DeleteSettingsFile()
        Dim path As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
        If File.Exists(path) Then File.Delete(path)
    End Sub

    ''' <summary>
    ''' Runs a start of the program as a new process would: in an application domain of its own, so
    ''' that My.Settings is first read by the program's main window and is saved when the program
    ''' closes. Every call uses the same settings file.
    ''' </summary>
    Sub InOwnStart(start As CrossAppDomainDelegate)
        Dim domain As AppDomain = AppDomain.CreateDomain("SynMessage", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            domain.SetData("start", start)
            domain.DoCallBack(AddressOf RunStart)
            If domain.GetData("failure") IsNot Nothing Then Throw New Exception(domain.GetData("failure").ToString())
        Finally
            AppDomain.Unload(domain)
        End Try
    End Sub

    Private Sub RunStart()
        Try
            CType(AppDomain.CurrentDomain.GetData("start"), CrossAppDomainDelegate)()
        Catch ex As Exception
            AppDomain.CurrentDomain.SetData("failure", ex.ToString())
        End Try
    End Sub

    ''' <summary>Networks in use, as the settings keep them: Verizon and T-Mobile.</summary>
    Function TwoNetworks() As DataTable
        Return Table("userList", {"Name", "Gateway"}, {"Verizon", "@vtext.com"}, {"T-Mobile", "@tmomail.net"})
    End Function

    ''' <summary>A contact list, as the settings keep it.</summary>
    Function ContactTable(ParamArray rows As String()()) As DataTable
        Return Table("ContactList", {"Name", "Number", "Network", "Address"}, rows)
    End Function

    Private Function Table(name As String, columns As String(), ParamArray rows As String()()) As DataTable
        Dim result As New DataTable(name)
        For Each column As String In columns
            result.Columns.Add(column)
        Next
        For Each row As String() In rows
            result.Rows.Add(row)
        Next
        Return result
    End Function

    ''' <summary>The names in a network or contact list, in order.</summary>
    Function Names(list As DataTable) As String()
        Return list.Rows.Cast(Of DataRow)().Select(Function(r) r("Name").ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Runs My.Application as the program's start does, on a thread of its own: My.Application and
    ''' My.Forms belong to a thread, so each run begins with new forms. Each step runs from a one-shot
    ''' timer of its own, so a step that opens a dialog or message box lets the next step run inside
    ''' it. After the last step, or one that fails, the forms still open are closed one by one.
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
                                      runNext()
                                      If failure IsNot Nothing OrElse i = steps.Length Then
                                          Dim open As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault()
                                          If open IsNot Nothing Then open.Close() Else Application.ExitThread()
                                          Return
                                      End If
                                      i += 1
                                      Try
                                          steps(i - 1)()
                                      Catch ex As Exception
                                          failure = ex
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

    ''' <summary>A step that checks that the open message box says text, and answers it.</summary>
    Function Answer(text As String, Optional reply As DialogResult = DialogResult.OK) As Action
        Return Sub()
                   Dim box As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.GetType().Name = "MessageBoxForm")
                   Assert.Contains(text, CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                   box.DialogResult = reply
               End Sub
    End Function

    ''' <summary>Presses the mouse on a control at a point of it (its top left corner by default), as a click there does.</summary>
    Sub MouseDown(target As Control, Optional at As Drawing.Point = Nothing)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, at.X + 1, at.Y + 1, 0)})
    End Sub

    ''' <summary>Chooses an item of a combo box's drop-down list, as a click on it does.</summary>
    Sub Pick(combo As ComboBox, index As Integer)
        combo.SelectedIndex = index
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(combo, {EventArgs.Empty})
    End Sub

    ''' <summary>Debian's aiosmtpd on a free port of 127.0.0.1, keeping what it receives in a Maildir.</summary>
    Friend Class SmtpServer
        Implements IDisposable

        Public ReadOnly Port As Integer = FreePort()
        Private ReadOnly maildir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Private ReadOnly server As Process

        Sub New()
            server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:" & Port & " -c aiosmtpd.handlers.Mailbox " & maildir) With {.UseShellExecute = False})
            For i As Integer = 1 To 100
                Try
                    Using New Net.Sockets.TcpClient("127.0.0.1", Port)
                    End Using
                    Return
                Catch ex As Net.Sockets.SocketException
                    Thread.Sleep(100)
                End Try
            Next
            Throw New TimeoutException("aiosmtpd did not start.")
        End Sub

        ''' <summary>The messages received, as they arrived.</summary>
        Function Messages() As String()
            Dim arrived As String = Path.Combine(maildir, "new")
            If Not Directory.Exists(arrived) Then Return New String() {}
            Return Directory.GetFiles(arrived).Select(Function(f) File.ReadAllText(f)).ToArray()
        End Function

        Sub Dispose() Implements IDisposable.Dispose
            server.Kill()
            server.WaitForExit()
        End Sub
    End Class

    ''' <summary>A port of 127.0.0.1 that nothing listens on.</summary>
    Function FreePort() As Integer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
    End Function

End Module
