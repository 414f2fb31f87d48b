Imports System.IO

''' <summary>The main window: the start, Send, picking a contact, Clear and Exit.</summary>
Public Class MainTests

    ''' <summary>
    ''' Only the settings store is reset here. Tests that need networks or contacts put them in
    ''' My.Settings before RunProgram starts the main window.
    ''' </summary>
    Public Sub New()
        FreshSettings()
    End Sub

    <Fact>
    Public Sub StartShowsTheNetworksOfNetworksTxtAndNoContacts()
        ' The expected names are the first comma-separated field of each line of networks.txt
        ' beside the program, in file order.
        Dim expected = File.ReadAllLines(Path.Combine(My.Application.Info.DirectoryPath, "networks.txt")).Select(Function(l) l.Split(","c)(0)).ToArray()
        ' With fresh settings, userList and the contact list are empty while networkList holds
        ' every network from the file.
        RunProgram(Sub()
                       Assert.True(My.Forms.main.Visible)
                       Assert.Equal(expected, Names(My.Forms.main.networkList))
                       Assert.Equal(0, My.Forms.main.userList.Rows.Count)
                       Assert.Equal(0, My.Forms.main.ContactList.Items.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SendMailsTheMessageToTheNumberAtTheNetworksGateway()
        ' The local server keeps each received message as a file, so after the program closes the
        ' test reads the mail that was actually delivered.
        Using server As New SmtpServer()
            UseServer(server.Port)
            RunProgram(Sub()
                           My.Forms.main.NumberBox.Text = "5551234567"
                           ' Index 1 of TwoNetworks is T-Mobile, so the recipient is expected to
                           ' be the number joined to @tmomail.net.
                           My.Forms.main.NetworkBox.SelectedIndex = 1
                           My.Forms.main.MessageBox.Text = "Running late"
                           My.Forms.main.SendButton.PerformClick()
                       End Sub,
                       Answer("Message sent!"),
                       Sub() Assert.Equal("", My.Forms.main.MessageBox.Text))
            ' The test expects the envelope recipient and sender as X-RcptTo and X-MailFrom
            ' headers. The sender is the Name setting, Tester, at textapp.example, and the subject
            ' is that name too.
            Dim mail As String = Assert.Single(server.Messages())
            Assert.Contains("X-RcptTo: 5551234567@tmomail.net", mail)
            Assert.Contains("X-MailFrom: Tester@textapp.example", mail)
            ' The pattern accepts the display name with or without quotes.
            Assert.Matches("From: ""?Tester""? <Tester@textapp.example>", mail)
            Assert.Contains("Subject: Tester", mail)
            ' TrimEnd drops trailing line breaks of the stored file, so the body is checked as the
            ' mail's last line.
            Assert.EndsWith(vbLf & "Running late", mail.TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub SendWithoutNetworkOrServerOrWithALoginAndNoTlsFailsAndKeepsTheMessage()
        Using server As New SmtpServer()
            UseServer(server.Port)
            ' No networks are in use, so the first Send has nowhere to go. Each later step removes
            ' one cause of failure and leaves another.
            My.Settings.NetworkList = Nothing
            RunProgram(Sub()
                           My.Forms.main.NumberBox.Text = "5551234567"
                           My.Forms.main.MessageBox.Text = "Running late"
                           My.Forms.main.SendButton.PerformClick()
                       End Sub,
                       Answer("Message failed to send!"),
                       Sub()
                           ' The second attempt has a network but sends to a port from FreePort,
                           ' where nothing listens.
                           My.Forms.main.userList.Rows.Add("Verizon", "@vtext.com")
                           My.Forms.main.NetworkBox.SelectedIndex = 0
                           My.Settings.Port = FreePort().ToString()
                           My.Forms.main.SendButton.PerformClick()
                       End Sub,
                       Answer("Message failed to send!"),
                       Sub()
                           ' The third attempt reaches the real server but sets a username. The
                           ' test expects this send to fail too.
                           My.Settings.Port = server.Port.ToString()
                           My.Settings.Username = "tester"
                           My.Forms.main.SendButton.PerformClick()
                       End Sub,
                       Answer("Message failed to send!"),
                       Sub() Assert.Equal("Running late", My.Forms.main.MessageBox.Text))
            ' Nothing may have reached the server, and the message text must survive all three
            ' failures.
            Assert.Empty(server.Messages())
        End Using
    End Sub

    <Fact>
    Public Sub PickingAContactFillsItsNumberAndNetwork()
        My.Settings.NetworkList = TwoNetworks()
        My.Settings.ContactList = ContactTable({"Ann", "5550001111", "Verizon", "@vtext.com"}, {"Bob", "5550002222", "T-Mobile", "@tmomail.net"})
        RunProgram(Sub()
                       ' MouseDown comes first, as a real click would press the combo box before
                       ' choosing. Pick then sets index 1, Bob, and raises
                       ' SelectionChangeCommitted.
                       MouseDown(My.Forms.main.ContactList)
                       Pick(My.Forms.main.ContactList, 1)
                       Assert.Equal("5550002222", My.Forms.main.NumberBox.Text)
                       ' The network box is expected to carry the gateway as its value and the
                       ' network name as its text.
                       Assert.Equal("@tmomail.net", My.Forms.main.NetworkBox.SelectedValue)
                       Assert.Equal("T-Mobile", My.Forms.main.NetworkBox.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheMessage()
        RunProgram(Sub()
                       My.Forms.main.NumberBox.Text = "5551234567"
                       My.Forms.main.MessageBox.Text = "Running late"
                       My.Forms.main.ClearButton.PerformClick()
                       Assert.Equal("", My.Forms.main.MessageBox.Text)
                       Assert.Equal("5551234567", My.Forms.main.NumberBox.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgramAndTheNextStartHasItsSettings()
        ' Each start runs in a new application domain. The second start therefore reads the
        ' settings file the first saved on closing, not this test's in-memory My.Settings.
        InOwnStart(AddressOf FirstStart)
        InOwnStart(AddressOf NextStart)
    End Sub

    Private Shared Sub FirstStart()
        ' The settings file is deleted inside the first start's own domain, so the program starts
        ' there with no saved file.
        DeleteSettingsFile()
        Dim window As main = Nothing
        RunProgram(Sub()
                       window = My.Forms.main
                       window.SettingsToolStripMenuItem.PerformClick()
                   End Sub,
                   Sub()
                       My.Forms.settings.ServerBox.Text = "127.0.0.1"
                       ' The test takes Verizon's index in networkList as its index in the
                       ' dialog's AvailableList.
                       My.Forms.settings.AvailableList.SelectedIndex = Array.IndexOf(Names(window.networkList), "Verizon")
                       My.Forms.settings.AddButton.PerformClick()
                       My.Forms.settings.AcceptButton.PerformClick()
                   End Sub,
                   Sub() window.ContactsToolStripMenuItem.PerformClick(),
                   Sub()
                       My.Forms.contacts.AddNameBox.Text = "Ann"
                       My.Forms.contacts.AddNumberBox.Text = "5550001111"
                       My.Forms.contacts.AddNetworkBox.SelectedIndex = 0
                       My.Forms.contacts.AddButton.PerformClick()
                       My.Forms.contacts.CloseButton.PerformClick()
                   End Sub,
                   Sub()
                       ' Exit is expected to dispose the main window. Closing the program is what
                       ' saves the settings file that NextStart reads.
                       window.ExitToolStripMenuItem.PerformClick()
                       Assert.True(window.IsDisposed)
                   End Sub)
    End Sub

    Private Shared Sub NextStart()
        RunProgram(Sub()
                       Dim window As main = My.Forms.main
                       ' Verizon must come back in use and no longer among the available networks.
                       ' Ann and the server must also be read back from the saved file.
                       Assert.Equal({"Verizon"}, Names(window.userList))
                       Assert.DoesNotContain("Verizon", Names(window.networkList))
                       Assert.Equal({"Ann"}, Names(My.Settings.ContactList))
                       Assert.Equal("127.0.0.1", My.Settings.Server)
                       window.ExitButton.PerformClick()
                       Assert.True(window.IsDisposed)
                   End Sub)
    End Sub

    ''' <summary>Settings for sending through the local server: as Tester, with Verizon and T-Mobile in use.</summary>
    Private Shared Sub UseServer(port As Integer)
        ' Port is kept as a string setting, so the number from SmtpServer is converted.
        My.Settings.Server = "127.0.0.1"
        My.Settings.Port = port.ToString()
        My.Settings.Name = "Tester"
        My.Settings.NetworkList = TwoNetworks()
    End Sub

End Class
