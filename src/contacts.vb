''' <summary>
''' Keeps a contact list as rows of the ContactList table in application settings, letting the user
''' add and remove contacts. On load, the network picker is bound to main.userList and the list box
''' to the settings table. Every handler reads table rows by the list box's SelectedIndex, so it
''' relies on the list showing rows in table order. Adding checks the three inputs, appends a row,
''' then selects that row and copies it into the Remove boxes. A mouse press on the list refreshes
''' those boxes, and removing deletes the selected row after a Yes/No prompt.
''' </summary>
Public Class contacts
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click

        If AddNameBox.Text = "" Then
            MsgBox("You need to input a valid contact name!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If AddNumberBox.Text = "" Then
            MsgBox("You need to input a valid contact number!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' SelectedValue is also checked because it becomes the row's fourth column, and ToString
        ' on Nothing would throw.
        If AddNetworkBox.Text = "" OrElse AddNetworkBox.SelectedValue Is Nothing Then
            MsgBox("You need to select a valid network!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Add a new Contact Information into a row inside the Contacts list
        My.Settings.ContactList.Rows.Add(AddNameBox.Text, AddNumberBox.Text, AddNetworkBox.Text, AddNetworkBox.SelectedValue.ToString)

        'Finally, set the selected Index of the contactlist to the last item
        ContactList.SelectedIndex = ContactList.Items.Count - 1
        ' The new row is last, so Count - 1 picks it; columns 0, 1 and 2 hold name, number and
        ' network.
        RemoveNameBox.Text = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(0).ToString
        RemoveNumberBox.Text = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(1).ToString
        RemoveNetworkBox.Text = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(2).ToString

        ' The network picker keeps its selection, so only name and number are cleared.
        AddNameBox.Text = ""
        AddNumberBox.Text = ""

    End Sub

    Private Sub contacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddNetworkBox.DataSource = main.userList
        ContactList.DataSource = My.Settings.ContactList

    End Sub

    Private Sub ContactList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContactList.MouseDown

        ' An index of -1 means nothing is selected, as with an empty list.
        If ContactList.SelectedIndex = -1 Then
            RemoveNameBox.Text = ""
            RemoveNumberBox.Text = ""
            RemoveNetworkBox.Text = ""

        Else
            RemoveNameBox.Text = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(0).ToString
            RemoveNumberBox.Text = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(1).ToString
            RemoveNetworkBox.Text = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(2).ToString


        End If

    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        ' AndAlso means the prompt is never shown when nothing is selected.
        If ContactList.SelectedIndex > -1 AndAlso MsgBox("Are you sure you want to remove " & ContactList.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            My.Settings.ContactList.Rows.RemoveAt(ContactList.SelectedIndex)
        End If
    End Sub
End Class
