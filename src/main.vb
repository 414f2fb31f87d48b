Imports System.IO
Imports System.Net.Mail
Imports System.Net

Public Class main
    Public networkList As DataTable = New DataTable("networkList")
    Public userList As DataTable = New DataTable("userList")

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        settings.ShowDialog()
    End Sub

    Private Sub ContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactsToolStripMenuItem.Click
        contacts.ShowDialog()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Process.Start("http://textapp.example")
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        Process.Start("http://textapp.example/help/")
    End Sub

    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        Process.Start("http://textapp.example/donate/")
    End Sub

    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''Load Networks
        If IsNothing(My.Settings.NetworkList) Then
            userList.Columns.Add("Name")
            userList.Columns.Add("Gateway")
            My.Settings.NetworkList = userList
        Else
            userList = My.Settings.NetworkList
        End If

        ''Get each cellphone network name and gateway list, then ship into a data table
        If File.Exists(My.Application.Info.DirectoryPath & "\networks.txt") Then
            networkList.Columns.Add("Name")
            networkList.Columns.Add("Gateway")
            Dim networkNames As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\networks.txt")
            Dim nextNetwork As String
            Dim nextNetworkComponents() As String

            While networkNames.Peek <> -1
                nextNetwork = networkNames.ReadLine()
                ' Each line must read "Name,Gateway". A line with no comma (a blank one too) is
                ' skipped, and any fields after the second are ignored.
                nextNetworkComponents = nextNetwork.Split(",")
                If nextNetworkComponents.Length > 1 Then networkList.Rows.Add(nextNetworkComponents(0), nextNetworkComponents(1))
            End While
            networkNames.Close()


            ''Check if rows present in userList and match them to their existence in networkList, then remove those rows.
            If userList.Rows.Count > 0 Then
                Dim rowsRemoved As Integer
                Dim rowIndex As Integer

                ' Drops from networkList every network whose Name already appears in the user's
                ' saved list, so only networks not yet added remain there. rowsRemoved counts
                ' removals so that rowIndex - rowsRemoved still points at the same row after
                ' earlier rows have shifted up.
                For rowIndex = 0 To networkList.Rows.Count - 1
                    For Each userListRow As DataRow In My.Settings.NetworkList.Rows
                        If networkList.Rows(rowIndex - rowsRemoved)(0).ToString = userListRow(0).ToString Then
                            networkList.Rows.RemoveAt(rowIndex - rowsRemoved)
                            rowsRemoved += 1
                            Exit For
                        End If
                    Next

                Next
            End If
        Else
            MsgBox("The list of cellphone networks appears to be missing! Exiting!", MsgBoxStyle.Exclamation, Nothing)
            Me.Close()
        End If

        ' The combo box shows the user's networks. The designer sets ValueMember to Gateway, so
        ' SelectedValue is the gateway string.
        NetworkBox.DataSource = userList

        ''Load Contact List

        If IsNothing(My.Settings.ContactList) Then


            ' The column order matters because ContactList_SelectionChangeCommitted reads Number,
            ' Network and Address by index 1, 2 and 3.
            Dim contactTable As DataTable = New DataTable("ContactList")
            contactTable.Columns.Add("Name")
            contactTable.Columns.Add("Number")
            contactTable.Columns.Add("Network")
            contactTable.Columns.Add("Address")
            My.Settings.ContactList = contactTable
        End If

        ContactList.DataSource = My.Settings.ContactList


        ''Set textboxes and combo boxes empty and default value

        NumberBox.Text = ""
        NetworkBox.Text = "Select Network"
        ContactList.Text = "Select Contact"

    End Sub

    Private Sub ContactList_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactList.SelectionChangeCommitted
        ' SelectedIndex is -1 when no contact is chosen, and then nothing is filled in.
        If ContactList.SelectedIndex > -1 Then
            NetworkBox.Text = ""
            NumberBox.Text = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(1).ToString
            NetworkBox.SelectedText = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(2).ToString
            NetworkBox.SelectedValue = My.Settings.ContactList.Rows(ContactList.SelectedIndex)(3).ToString
        End If
    End Sub

    Private Sub SendButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendButton.Click
        Try
            Dim sendMail As MailMessage = New MailMessage
            ' A Name setting that cannot form a valid address makes MailAddress throw before
            ' anything is sent.
            sendMail.From = New MailAddress(My.Settings.Name & "@textapp.example", My.Settings.Name)
            sendMail.To.Add(NumberBox.Text & NetworkBox.SelectedValue.ToString)
            sendMail.Subject = My.Settings.Name
            sendMail.IsBodyHtml = False
            sendMail.Body = MessageBox.Text
            Dim client As SmtpClient = New SmtpClient(My.Settings.Server, My.Settings.Port)
            client.Credentials = New NetworkCredential(My.Settings.Username, My.Settings.Password)
            ' A login goes to the server only over TLS (STARTTLS).
            client.EnableSsl = My.Settings.Username <> ""
            client.Send(sendMail)
            MessageBox.Text = ""
            MsgBox("Message sent!", MsgBoxStyle.Information, Nothing)
        Catch ex As Exception
            MsgBox("Message failed to send!", MsgBoxStyle.Exclamation, Nothing)
            Debug.WriteLine(ex.ToString)
        End Try
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        MessageBox.Text = ""
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub
End Class
