''' <summary>
''' Checks the admin web-service client against the in-process server from ServerFixture, whose
''' instance is shared by every test in the class. The constructor points the client at the server's
''' admin address. The tests first list the user's networks, then pass one of them back to learn
''' which service address, host and port serve it. Each call is also given input it should refuse,
''' and the Begin/End pairs are checked against the blocking calls.
''' </summary>
Public Class ACTDCADMINTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly server As DCServer.Server
    Private ReadOnly client As New DCAdmin.ACTDCADMIN()

    Public Sub New(fixture As ServerFixture)
        server = fixture.Server
        client.Url = server.AdminUrl
    End Sub

    Private Shared Function User() As DCAdmin.Environ
        Return New DCAdmin.Environ With {.UserID = "user1"}
    End Function

    <Fact>
    Public Sub GetUsableNWInfosListsTheUsersNetworks()
        Dim networks As DCAdmin.NWInfo() = Nothing
        Assert.True(client.GetUsableNWInfos(User(), networks))
        Assert.Equal({"road", "walk"}, networks.Select(Function(n) n.Folder))
        Assert.Equal(New Guid("6f1c2a64-3a0e-4c55-9d43-1b7a8e0c5d01"), networks(0).NWID)
        Assert.True(networks(0).IsTollExist)

        ' An Environ with no UserID is refused, and the ByRef array is set back to Nothing rather
        ' than kept from the earlier call.
        Assert.False(client.GetUsableNWInfos(New DCAdmin.Environ(), networks))
        Assert.Null(networks)
    End Sub

    <Fact>
    Public Sub GetUsableDCServerGivesTheServiceAddressForAKnownNetworkOnly()
        Dim networks As DCAdmin.NWInfo() = Nothing
        client.GetUsableNWInfos(User(), networks)
        Dim environ = User()
        Assert.True(client.GetUsableDCServer(environ, networks(1)))
        Assert.Equal(server.ServiceUrl, environ.WSURL)
        Assert.Equal("127.0.0.1", environ.Host)
        Assert.Equal(server.Port, environ.Port)
        Assert.Equal("user1", environ.UserID)

        Dim unknown = User()
        Assert.False(client.GetUsableDCServer(unknown, New DCAdmin.NWInfo With {.NWID = Guid.NewGuid()}))
        Assert.Null(unknown.WSURL)
    End Sub

    <Fact>
    Public Sub BeginAndEndPairsGiveTheSameResults()
        Dim networks As DCAdmin.NWInfo() = Nothing
        Assert.True(client.EndGetUsableNWInfos(client.BeginGetUsableNWInfos(User(), Nothing, Nothing, Nothing), networks))
        Assert.Equal(2, networks.Length)

        Dim environ As DCAdmin.Environ = Nothing
        Assert.True(client.EndGetUsableDCServer(client.BeginGetUsableDCServer(User(), networks(0), Nothing, Nothing), environ))
        Assert.Equal(server.ServiceUrl, environ.WSURL)
    End Sub
End Class
