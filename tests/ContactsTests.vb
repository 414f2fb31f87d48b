''' <summary>File > Contacts: add, view, remove and close.</summary>
Public Class ContactsTests

    ''' <summary>
    ''' Each test starts from a deleted and reloaded settings store with two networks in use. The
    ''' tests pick Verizon at index 0 and T-Mobile at index 1 of the dialog's network box.
    ''' </summary>
    Public Sub New()
        FreshSettings()
        My.Settings.NetworkList = TwoNetworks()
    End Sub

    ''' <summary>
    ''' Used as the first step of RunProgram. Later steps each run from their own timer, so they
    ''' find the opened dialog through My.Forms.contacts.
    ''' </summary>
    Private Shared Sub OpenContacts()
        My.Forms.main.ContactsToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Returns the three boxes of the remove side in the order name, number, network. The tests
    ''' compare them with the contact last added or clicked.
    ''' </summary>
    Private Shared Function Shown(dialog As contacts) As String()
        Return {dialog.RemoveNameBox.Text, dialog.RemoveNumberBox.Text, dialog.RemoveNetworkBox.Text}
    End Function

    <Fact>
    Public Sub AddingAContactListsItHereAndInTheMainWindow()
        RunProgram(AddressOf OpenContacts,
                   Sub()
                       Dim dialog As contacts = My.Forms.contacts
                       dialog.AddNameBox.Text = "Ann"
                       dialog.AddNumberBox.Text = "5550001111"
                       dialog.AddNetworkBox.SelectedIndex = 1
                       dialog.AddButton.PerformClick()
                       ' The stored row carries the chosen network's gateway as its fourth field.
                       ' Index 1 of TwoNetworks gives T-Mobile and @tmomail.net.
                       Assert.Equal({"Ann", "5550001111", "T-Mobile", "@tmomail.net"}, Assert.Single(My.Settings.ContactList.Rows.Cast(Of DataRow)()).ItemArray)
                       Assert.Equal(0, dialog.ContactList.SelectedIndex)
                       Assert.Equal({"Ann", "5550001111", "T-Mobile"}, Shown(dialog))
                       ' After a successful add, the name and number boxes are expected to be
                       ' empty again.
                       Assert.Equal({"", ""}, {dialog.AddNameBox.Text, dialog.AddNumberBox.Text})
                       dialog.CloseButton.PerformClick()
                       Assert.False(dialog.Visible)
                       ' Once the dialog closes, the main window's contact list is expected to
                       ' show the new contact.
                       Assert.Equal("Ann", My.Forms.main.ContactList.GetItemText(Assert.Single(My.Forms.main.ContactList.Items)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AContactLackingANameNumberOrNetworkIsNotAdded()
        ' Builds a step that types a name and a number and presses Add, leaving the network box as
        ' it is.
        Dim fill = Function(name As String, number As String) Sub()
                                                                  My.Forms.contacts.AddNameBox.Text = name
                                                                  My.Forms.contacts.AddNumberBox.Text = number
                                                                  My.Forms.contacts.AddButton.PerformClick()
                                                              End Sub
        ' With no networks in use there is nothing to select, so the third case still fails on the
        ' network even though the name and number are filled.
        My.Settings.NetworkList = Nothing
        ' Each fill step is followed by an Answer step, so the checks run in order: name first,
        ' then number, then network. The last step confirms that nothing reached the contact list.
        RunProgram(AddressOf OpenContacts,
                   fill("", "5550001111"), Answer("You need to input a valid contact name!"),
                   fill("Ann", ""), Answer("You need to input a valid contact number!"),
                   fill("Ann", "5550001111"), Answer("You need to select a valid network!"),
                   Sub() Assert.Empty(My.Settings.ContactList.Rows))
    End Sub

    <Fact>
    Public Sub AContactClickedIsShownAndTheChosenOneRemovedAfterYes()
        My.Settings.ContactList = ContactTable({"Ann", "5550001111", "Verizon", "@vtext.com"},
                                        {"Bob", "5550002222", "T-Mobile", "@tmomail.net"})
        Dim removeBob = Sub()
                            ' GetItemRectangle(1) is Bob's row. MouseDown presses one pixel inside
                            ' its top left corner, as a click on that item would.
                            MouseDown(My.Forms.contacts.ContactList, My.Forms.contacts.ContactList.GetItemRectangle(1).Location)
                            Assert.Equal({"Bob", "5550002222", "T-Mobile"}, Shown(My.Forms.contacts))
                            My.Forms.contacts.RemoveButton.PerformClick()
                        End Sub
        ' Bob is removed only after Yes. Remove without a new click is then expected to ask about
        ' Ann. Once the list is empty, a further Remove must open no message box, which the last
        ' step checks.
        RunProgram(AddressOf OpenContacts,
                   removeBob, Answer("Are you sure you want to remove Bob", DialogResult.No),
                   Sub() Assert.Equal(2, My.Settings.ContactList.Rows.Count),
                   removeBob, Answer("Are you sure you want to remove Bob", DialogResult.Yes),
                   Sub() My.Forms.contacts.RemoveButton.PerformClick(),
                   Answer("Are you sure you want to remove Ann", DialogResult.Yes),
                   Sub()
                       Assert.Empty(My.Settings.ContactList.Rows)
                       My.Forms.contacts.RemoveButton.PerformClick()
                   End Sub,
                   Sub() Assert.DoesNotContain("MessageBoxForm", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name)))
    End Sub

End Class
