''' <summary>File > Settings: networks in use, server settings, server profiles, reopening.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' Each test starts from a deleted and reloaded settings store, so the tests begin with no
    ''' networks in use, no contacts and no server profiles.
    ''' </summary>
    Public Sub New()
        FreshSettings()
    End Sub

    Private Shared Sub OpenSettings()
        My.Forms.main.SettingsToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Returns the five server boxes in the order server, port, name, username, password, matching
    ''' the arrays the tests compare against My.Settings.
    ''' </summary>
    Private Shared Function Boxes(dialog As settings) As String()
        Return {dialog.ServerBox.Text, dialog.PortBox.Text, dialog.NameBox.Text, dialog.UsernameBox.Text, dialog.PasswordBox.Text}
    End Function

    <Fact>
    Public Sub AddAndRemoveMoveANetworkNoContactUses()
        RunProgram(AddressOf OpenSettings,
                   Sub()
                       Dim dialog As settings = My.Forms.settings
                       ' The test relies on AvailableList listing networks in the same order as
                       ' the main window's networkList.
                       dialog.AvailableList.SelectedIndex = Array.IndexOf(Names(My.Forms.main.networkList), "T-Mobile")
                       dialog.AddButton.PerformClick()
                       ' Add is expected to move the row from networkList to userList and leave it
                       ' selected in SelectedList, with its gateway as the selected value.
                       Assert.Equal({"T-Mobile"}, Names(My.Forms.main.userList))
                       Assert.DoesNotContain("T-Mobile", Names(My.Forms.main.networkList))
                       Assert.Equal("@tmomail.net", dialog.SelectedList.SelectedValue)
                       ' No contacts exist, so Remove is expected to move T-Mobile back without
                       ' asking.
                       dialog.SelectedList.SelectedIndex = 0
                       dialog.RemoveButton.PerformClick()
                       Assert.Empty(Names(My.Forms.main.userList))
                       Assert.Contains("T-Mobile", Names(My.Forms.main.networkList))
                   End Sub)
    End Sub

    <Fact>
    Public Sub RemovingANetworkThatContactsUseAsksAndYesRemovesThoseContacts()
        My.Settings.NetworkList = TwoNetworks()
        My.Settings.ContactList = ContactTable({"Ann", "5550001111", "Verizon", "@vtext.com"},
                                        {"Bob", "5550002222", "T-Mobile", "@tmomail.net"},
                                        {"Cat", "5550003333", "Verizon", "@vtext.com"})
        ' Verizon is index 0 of SelectedList because TwoNetworks lists it first.
        Dim removeVerizon = Sub()
                                My.Forms.settings.SelectedList.SelectedIndex = 0
                                My.Forms.settings.RemoveButton.PerformClick()
                            End Sub
        ' The question names the network in quotes and lists each contact on it, each followed by
        ' a CRLF. Ann and Cat use Verizon; Bob does not.
        Dim asked = "'Verizon'" & vbCrLf & vbCrLf & "The following users will be removed : " & vbCrLf & vbCrLf & "Ann" & vbCrLf & "Cat" & vbCrLf
        ' No must leave both networks and all three contacts untouched. Yes moves Verizon back to
        ' the available networks and deletes only the contacts on it.
        RunProgram(AddressOf OpenSettings,
                   removeVerizon,
                   Answer(asked, DialogResult.No),
                   Sub()
                       Assert.Equal({"Verizon", "T-Mobile"}, Names(My.Forms.main.userList))
                       Assert.Equal({"Ann", "Bob", "Cat"}, Names(My.Settings.ContactList))
                   End Sub,
                   removeVerizon,
                   Answer(asked, DialogResult.Yes),
                   Sub()
                       Assert.Equal({"T-Mobile"}, Names(My.Forms.main.userList))
                       Assert.Contains("Verizon", Names(My.Forms.main.networkList))
                       Assert.Equal({"Bob"}, Names(My.Settings.ContactList))
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheBoxesShowTheSavedServerSettingsAndAcceptStoresThem()
        ' The settings are written before the program starts, so the boxes show them when the
        ' dialog first opens.
        My.Settings.Server = "mail.example"
        My.Settings.Port = "25"
        My.Settings.Name = "Ann"
        My.Settings.Username = "ann"
        My.Settings.Password = "secret"
        RunProgram(AddressOf OpenSettings,
                   Sub()
                       Dim dialog As settings = My.Forms.settings
                       Assert.Equal({"mail.example", "25", "Ann", "ann", "secret"}, Boxes(dialog))
                       dialog.ServerBox.Text = "127.0.0.1"
                       ' Cancel hides the dialog and leaves My.Settings.Server as it was, even
                       ' though the box had been changed.
                       dialog.CancelButton.PerformClick()
                       Assert.False(dialog.Visible)
                       Assert.Equal("mail.example", My.Settings.Server)
                   End Sub,
                   AddressOf OpenSettings,
                   Sub()
                       Dim dialog As settings = My.Forms.settings
                       dialog.ServerBox.Text = "127.0.0.1"
                       dialog.PortBox.Text = "2525"
                       dialog.NameBox.Text = "Bob"
                       dialog.UsernameBox.Text = "bob"
                       dialog.PasswordBox.Text = "hidden"
                       ' A network is added so that Accept also stores a network list. Afterwards
                       ' NetworkList must hold the same single row as userList, and ServerList
                       ' must exist.
                       dialog.AvailableList.SelectedIndex = 0
                       dialog.AddButton.PerformClick()
                       dialog.AcceptButton.PerformClick()
                       Assert.False(dialog.Visible)
                       Assert.Equal({"127.0.0.1", "2525", "Bob", "bob", "hidden"}, {My.Settings.Server, My.Settings.Port, My.Settings.Name, My.Settings.Username, My.Settings.Password})
                       Assert.Equal(Names(My.Forms.main.userList), Names(My.Settings.NetworkList))
                       Assert.Single(My.Settings.NetworkList.Rows)
                       Assert.NotNull(My.Settings.ServerList)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ServerProfilesAreAddedChosenAndDeleted()
        My.Settings.Server = "saved.example"
        ' Fills every box and presses Add server. values(0) becomes the profile name shown in
        ' ServerComboBox.
        Dim addProfile = Sub(values As String())
                             Dim dialog As settings = My.Forms.settings
                             dialog.ServerComboBox.Text = values(0)
                             dialog.ServerBox.Text = values(1)
                             dialog.PortBox.Text = values(2)
                             dialog.NameBox.Text = values(3)
                             dialog.UsernameBox.Text = values(4)
                             dialog.PasswordBox.Text = values(5)
                             dialog.AddServerButton.PerformClick()
                         End Sub
        ' Profile names come from the ServerName column of the rows the combo box lists.
        Dim profiles As Func(Of String()) = Function() My.Forms.settings.ServerComboBox.Items.Cast(Of DataRowView)().Select(Function(r) r("ServerName").ToString()).ToArray()
        RunProgram(AddressOf OpenSettings,
                   Sub()
                       Dim dialog As settings = My.Forms.settings
                       addProfile({"Home", "home.example", "25", "Ann", "ann", "a"})
                       addProfile({"Work", "work.example", "587", "Bob", "bob", "b"})
                       addProfile({"Club", "club.example", "2525", "Cat", "cat", "c"})
                       Assert.Equal({"Home", "Work", "Club"}, profiles())
                       ' Choosing a profile is expected to copy its five values into the boxes.
                       dialog.ServerComboBox.SelectedIndex = 0
                       Assert.Equal({"home.example", "25", "Ann", "ann", "a"}, Boxes(dialog))
                       ' After Club, the last profile, is deleted, the boxes are expected to show
                       ' Work, the profile now at the end.
                       dialog.ServerComboBox.SelectedIndex = 2
                       dialog.DeleteServerButton.PerformClick()
                       Assert.Equal({"Home", "Work"}, profiles())
                       Assert.Equal({"work.example", "587", "Bob", "bob", "b"}, Boxes(dialog))
                       ' Deleting Home leaves only Work. The server box is then expected to show
                       ' the saved Server setting, saved.example, rather than Work's server.
                       dialog.ServerComboBox.SelectedIndex = 0
                       dialog.DeleteServerButton.PerformClick()
                       Assert.Equal({"Work"}, profiles())
                       Assert.Equal("saved.example", dialog.ServerBox.Text)
                       ' Once the last profile goes, the combo box is expected to show the text
                       ' Add a server.
                       dialog.ServerComboBox.SelectedIndex = 0
                       dialog.DeleteServerButton.PerformClick()
                       Assert.Empty(profiles())
                       Assert.Equal("Add a server", dialog.ServerComboBox.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheDialogReopensWithOrWithoutASavedServerList()
        ' The first opening has no saved server list. Accept after adding Home saves one, and the
        ' third opening is expected to show Home.
        RunProgram(AddressOf OpenSettings,
                   Sub() My.Forms.settings.CancelButton.PerformClick(),
                   AddressOf OpenSettings,
                   Sub()
                       My.Forms.settings.ServerComboBox.Text = "Home"
                       My.Forms.settings.AddServerButton.PerformClick()
                       My.Forms.settings.AcceptButton.PerformClick()
                   End Sub,
                   AddressOf OpenSettings,
                   Sub()
                       Assert.Equal("Home", My.Forms.settings.ServerComboBox.Text)
                       My.Forms.settings.CancelButton.PerformClick()
                   End Sub)
    End Sub

End Class
