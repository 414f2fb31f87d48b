Imports System.IO

''' <summary>The main window: the start, Send, picking a contact, Clear and Exit.</summary>
Public Class MainTests

    Public Sub New()
        FreshSettings()
    End Sub

    <Fact>
    Public Sub StartShowsTheNetworksOfNetworksTxtAndNoContacts()
        Dim names = File.ReadAllLines(Path.Combine(My.Application.Info.DirectoryPath, "networks.txt")).Select(Function(l) l.Split(","c)(0)).ToArray()
        RunProgram(Sub()
                       Assert.True(My.Forms.main.Visible)
                       Assert.Equal(names, My.Forms.main.networkList.Rows.Cast(Of DataRow)().Select(Function(r) r("Name").ToString()).ToArray())
                       Assert.Equal(0, My.Forms.main.userList.Rows.Count)
                       Assert.Equal(0, My.Forms.main.ContactList.Items.Count)
                   End Sub)
    End Sub

End Class
