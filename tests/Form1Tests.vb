' Form1's jobs through its buttons, with Mono's WebBrowser on the stand-in engine in stubs/.
Public Class Form1Tests
    Private Const Page As String = "<html><table><tr><td><font><a href=""/d/EUR/graph120.html"" class=""menu"">Euro</a>&nbsp;&nbsp;</font></td>" &
        "<td><font>x0.9123%</font></td></tr><tr><td><font><a href=""/d/JPY/graph120.html"" class=""menu"">Yen</a>&nbsp;&nbsp;</font></td>" &
        "<td><font>151.27%</font></td></tr></table></html>"

    Shared Sub New()
        ' As the README's start command does: Mono's WebBrowser then loads mono-webkit.dll, copied beside the tests.
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
    End Sub

    ' Serves Page once on loopback, types its address into the URL box and clicks GO.
    Private Shared Function LoadedForm() As Form1
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim url As String = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Dim listener As New HttpListener
        listener.Prefixes.Add(url)
        listener.Start()
        listener.BeginGetContext(Sub(request)
                                     Dim response As HttpListenerResponse = listener.EndGetContext(request).Response
                                     Dim body As Byte() = Text.Encoding.ASCII.GetBytes(Page)
                                     response.OutputStream.Write(body, 0, body.Length)
                                     response.Close()
                                 End Sub, Nothing)
        Dim form As New Form1
        form.Show()
        form.txtUrl.Text = url
        form.cmdGO.PerformClick()
        listener.Close()
        Return form
    End Function

    <Fact>
    Public Sub GoLoadsThePageSource()
        Using form As Form1 = LoadedForm()
            Assert.Equal(Page, form.rtbSource.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExtractFirstListsTheSixCharactersBeforeEachRateEnd()
        ' Before GO the page is empty: one empty line, no crash.
        Using form As New Form1
            form.Show()
            form.extract.PerformClick()
            Assert.Equal({"", ""}, form.rtbResult.Lines)
        End Using
        Using form As Form1 = LoadedForm()
            form.extract.PerformClick()
            Assert.Equal({"", "0.9123", "151.27", "/html>"}, form.rtbResult.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub ExtractSecondListsOnlyTheShortCurrencyNames()
        ' Before GO the page is empty: one empty line, no crash.
        Using form As New Form1
            form.Show()
            form.cmdExtractTwo.PerformClick()
            Assert.Equal({"", ""}, form.rtbResult.Lines)
        End Using
        Using form As Form1 = LoadedForm()
            form.cmdExtractTwo.PerformClick()
            Assert.Equal({"", "Euro", "Yen"}, form.rtbResult.Lines)
        End Using
    End Sub
End Class
