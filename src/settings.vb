''' <summary>
''' Edits the connection settings and the set of networks in use, working on shared tables from main
''' and on a server table kept in My.Settings. Load fills the boxes from saved settings and binds
''' both network lists and the server combo. Add and Remove move rows between main.networkList and
''' main.userList; Remove also drops the network's contacts once confirmed. Picking a server copies
''' its row into the boxes, and Accept writes the boxes, the server table and userList to
''' My.Settings. List and combo positions serve directly as row indexes, so each control must show
''' its table's rows in order.
''' </summary>
Public Class settings
    Dim ServerList As New DataTable("ServerList")

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both lists bind to main's shared tables, so Add and Remove change those tables in place
        ' and both lists update at once.
        AvailableList.DataSource = main.networkList
        SelectedList.DataSource = main.userList
        ServerBox.Text = My.Settings.Server
        PortBox.Text = My.Settings.Port
        UsernameBox.Text = My.Settings.Username
        PasswordBox.Text = My.Settings.Password
        NameBox.Text = My.Settings.Name

        If IsNothing(My.Settings.ServerList) Then
            'Initialise a blank servertable (once: Load runs at every ShowDialog of this same form)
            If ServerList.Columns.Count = 0 Then
                ' Column order matters: AddServerButton_Click fills a new row by position.
                ServerList.Columns.Add("ServerName")
                ServerList.Columns.Add("Server")
                ServerList.Columns.Add("Port")
                ServerList.Columns.Add("Name")
                ServerList.Columns.Add("Username")
                ServerList.Columns.Add("Password")
            End If
        Else
            ServerList = My.Settings.ServerList
        End If


        ServerComboBox.DataSource = ServerList

    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        '' add selected to list, remove selected from available
        If AvailableList.SelectedIndex > -1 Then
            ' Copies the first two columns of the chosen row, using SelectedIndex as the row
            ' index.
            main.userList.Rows.Add(main.networkList.Rows(AvailableList.SelectedIndex).Item(0), _
            main.networkList.Rows(AvailableList.SelectedIndex).Item(1))
            main.networkList.Rows.RemoveAt(AvailableList.SelectedIndex)
        End If
    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        'If they try to remove a network, then ask them if they want to it first (if there are users attached)
        'remove from selected add to available
        If SelectedList.SelectedIndex > -1 Then
            Dim UserList As String = ""


            Dim r As DataRow
            ' Gathers the names of contacts whose Network matches column 0 of the selected
            ' network, one per line, for the confirmation message.
            For Each r In My.Settings.ContactList.Rows
                'For each user in the contact list
                If (r("Network").ToString = main.userList.Rows(SelectedList.SelectedIndex).Item(0).ToString) Then
                    UserList &= r("Name").ToString & vbCrLf
                End If
            Next

            If UserList <> "" Then

                If MsgBox("Are you sure you want to remove the network '" & SelectedList.Text & "'" & vbCrLf & vbCrLf & "The following users will be removed : " _
                    & vbCrLf & vbCrLf & UserList, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Count removed rows so the remaining indexes stay correct
                    Dim rowsToFix As Integer = 0
                    ' The For bound is fixed at the start, so i walks the original positions and i
                    ' - rowsToFix gives the current one. Example: for rows A(X), B(Y), C(X),
                    ' removing X: i=0 deletes A and rowsToFix becomes 1; i=1 checks row 0 (B) and
                    ' keeps it; i=2 checks row 1 (C) and deletes it.
                    For i As Integer = 0 To ((My.Settings.ContactList.Rows.Count - 1) - rowsToFix)
                        If (My.Settings.ContactList.Rows(i - rowsToFix)("Network").ToString = main.userList.Rows(SelectedList.SelectedIndex).Item(0).ToString) Then
                            My.Settings.ContactList.Rows.RemoveAt(i - rowsToFix)
                            rowsToFix += 1
                        End If
                    Next
                    ' The row is copied before it is removed, since both steps find it through
                    ' SelectedList.SelectedIndex.
                    main.networkList.Rows.Add(main.userList.Rows(SelectedList.SelectedIndex).Item(0), _
                    main.userList.Rows(SelectedList.SelectedIndex).Item(1))
                    main.userList.Rows.RemoveAt(SelectedList.SelectedIndex)
                End If
            Else
                ' With no contacts attached, the network moves back without asking.
                main.networkList.Rows.Add(main.userList.Rows(SelectedList.SelectedIndex).Item(0), _
                main.userList.Rows(SelectedList.SelectedIndex).Item(1))
                main.userList.Rows.RemoveAt(SelectedList.SelectedIndex)
            End If
        End If
    End Sub

    Private Sub AcceptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcceptButton.Click
        ' The boxes and the server table reach My.Settings only here; Cancel just closes the form.
        My.Settings.NetworkList = main.userList
        My.Settings.Server = ServerBox.Text
        My.Settings.Port = PortBox.Text
        My.Settings.Username = UsernameBox.Text
        My.Settings.Password = PasswordBox.Text
        My.Settings.Name = NameBox.Text
        My.Settings.ServerList = ServerList
        Me.Close()
    End Sub

    Private Sub AddServerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddServerButton.Click
        ' The combo text becomes ServerName, and the other values follow the column order set in
        ' Load.
        ServerList.Rows.Add(ServerComboBox.Text, ServerBox.Text, PortBox.Text, NameBox.Text, UsernameBox.Text, PasswordBox.Text)
        ' Selecting the new last row raises SelectedIndexChanged, which reloads the boxes from
        ' that row.
        ServerComboBox.SelectedIndex = ServerComboBox.Items.Count - 1
    End Sub

    Private Sub DeleteServerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteServerButton.Click
        If Not IsNothing(ServerComboBox.SelectedValue) Then
            Dim index As Integer = 0
            ' Counts rows until the first whose ServerName matches the selection; that count is
            ' the index removed below.
            For Each r As DataRow In ServerList.Rows
                If r("ServerName").ToString = ServerComboBox.SelectedValue.ToString Then Exit For
                index += 1
            Next

            ' The row goes first: removing it moves the bound combo's selection itself.
            ServerList.Rows.RemoveAt(index)
            ServerList.AcceptChanges()

            If ServerList.Rows.Count > 0 Then
                ' When the deleted row was first, index - 1 is -1, which clears the selection and
                ' refills the boxes from the saved settings.
                ServerComboBox.SelectedIndex = index - 1
            Else
                ' With no servers left, the combo shows a prompt instead of a name.
                ServerComboBox.Text = "Add a server"
            End If
        End If
    End Sub

    Private Sub ServerComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerComboBox.SelectedIndexChanged
        If ServerComboBox.SelectedIndex > -1 Then
            ' Each field is read by column name from the row at the combo's position.
            ServerBox.Text = ServerList.Rows(ServerComboBox.SelectedIndex).Item("Server").ToString
            PortBox.Text = ServerList.Rows(ServerComboBox.SelectedIndex).Item("Port").ToString
            UsernameBox.Text = ServerList.Rows(ServerComboBox.SelectedIndex).Item("Username").ToString
            PasswordBox.Text = ServerList.Rows(ServerComboBox.SelectedIndex).Item("Password").ToString
            NameBox.Text = ServerList.Rows(ServerComboBox.SelectedIndex).Item("Name").ToString
        Else
            'reset to default
            ServerBox.Text = My.Settings.Server
            PortBox.Text = My.Settings.Port
            UsernameBox.Text = My.Settings.Username
            PasswordBox.Text = My.Settings.Password
            NameBox.Text = My.Settings.Name

        End If
        
        
    End Sub
End Class
