' TcpCallbackWorker: the TCP worker that CallbackEndPointData holds for a PIN-pad callback target
' (Clients.vb imports its namespace, Ixdara.Infra.TCPIPServer, which no folder holds). Nothing in
' the code calls a member of it, so it holds none.
Namespace Global.Ixdara.Infra.TCPIPServer

    Public Class TcpCallbackWorker
    End Class

End Namespace
