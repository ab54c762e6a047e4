Imports System.Net
Imports System.Net.Sockets
Imports UberoidTool

Public Class UpdateCheckTests
    Implements IDisposable

    Private ReadOnly form As New Main()
    ''' <summary>
    ''' Port 0 lets the system pick a free port, which the constructor reads back from
    ''' LocalEndpoint.
    ''' </summary>
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    ''' <summary>
    ''' DefaultWebProxy is process-wide, so it is saved here and restored in Dispose.
    ''' </summary>
    Private ReadOnly proxyBefore As IWebProxy = WebRequest.DefaultWebProxy

    ''' <summary>Points the program's requests at a loopback listener, as http_proxy does.</summary>
    Public Sub New()
        listener.Start()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
        WebRequest.DefaultWebProxy = proxyBefore
        ' Clearing the UpdateForm default instance keeps a window opened by one test from being
        ' seen by the next.
        Global.UberoidTool.My.MyProject.Forms.UpdateForm = Nothing
        form.Dispose()
    End Sub

    Private Function UpdateWindowOpen() As Boolean
        Return Application.OpenForms.OfType(Of UpdateForm)().Any()
    End Function

    <Fact>
    Public Sub Yes_ShowsServerAnswerInUpdateWindow()
        ' The server task accepts and answers exactly one connection, and it is started before the
        ' tick, which blocks on the prompt and the request.
        Dim server = Task.Run(Sub() UpdateServer.UpdateServer.Answer(listener.AcceptTcpClient()))
        Dim prompts = Answer("Yes")
        Handle(form, "OnStart_Tick")
        ' Waiting up to ten seconds confirms that the request arrived and was answered.
        Assert.True(server.Wait(10000))
        Assert.Equal({"Do you want check for update ?"}, prompts)
        Assert.True(UpdateWindowOpen())
        ' The server replies with the caller's address, which is loopback here.
        Assert.Equal("127.0.0.1", Global.UberoidTool.My.MyProject.Forms.UpdateForm.web_mesaj.Text)
    End Sub

    <Fact>
    Public Sub No_MakesNoRequestAndOpensNoWindow()
        Answer("No")
        Handle(form, "OnStart_Tick")
        ' Pending is False, so after "No" no connection reached the listener.
        Assert.False(listener.Pending())
        Assert.False(UpdateWindowOpen())
    End Sub

    <Fact>
    Public Sub Yes_WithNothingListening_OpensNoWindow()
        ' With the listener stopped, the connection is refused, and no update window opens.
        listener.Stop()
        Answer("Yes")
        Handle(form, "OnStart_Tick")
        Assert.False(UpdateWindowOpen())
    End Sub

End Class
