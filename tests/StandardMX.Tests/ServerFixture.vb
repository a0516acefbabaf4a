''' <summary>
''' The server stand-in, started in-process on a free port for the tests of one class.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Public ReadOnly Server As New DCServer.Server()

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub
End Class
