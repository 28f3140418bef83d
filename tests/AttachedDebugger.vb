Imports System.Net.Sockets

''' <summary>
''' Plays the debugger for Mono's soft-debugger agent, which tests.runsettings has listening on
''' 127.0.0.1:56101: while an instance lives, Debugger.IsAttached is True; Dispose detaches it.
''' </summary>
Friend Class AttachedDebugger
    Implements IDisposable

    Private ReadOnly client As New TcpClient("127.0.0.1", 56101)

    Sub New()
        Dim handshake = Text.Encoding.ASCII.GetBytes("DWP-Handshake")
        client.GetStream().Write(handshake, 0, handshake.Length)
        Assert.True(Ui.WaitFor(Function() Debugger.IsAttached), "the debugger agent did not attach")
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' A command packet: length 11, id 1, no flags, command set 1 (virtual machine), command 6
        ' (dispose), after which the agent detaches and listens again.
        client.GetStream().Write({0, 0, 0, 11, 0, 0, 0, 1, 0, 1, 6}, 0, 11)
        Assert.True(Ui.WaitFor(Function() Not Debugger.IsAttached), "the debugger agent did not detach")
        client.Close()
    End Sub
End Class
