''' <summary>
''' A web site on 127.0.0.1 at a free port. With an icon it answers /favicon.ico with a PNG image;
''' every other request gets 404.
''' </summary>
Friend Class Site
    Implements IDisposable

    Private ReadOnly listener As New HttpListener
    Public ReadOnly Address As String

    Sub New(withIcon As Boolean)
        ' Binding to port 0 lets the system choose a free port, which is read and then released so
        ' HttpListener can take it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Address = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim icon As Byte()
        Using picture As New Bitmap(16, 16), png As New MemoryStream
            picture.Save(png, Imaging.ImageFormat.Png)
            icon = png.ToArray()
        End Using
        ' HttpListener prefixes must end with a slash; this one matches every path on the site.
        listener.Prefixes.Add(Address & "/")
        listener.Start()
        ' Serves requests one at a time on its own thread: the icon bytes for /favicon.ico when
        ' withIcon is set, 404 otherwise, and each response is closed.
        Dim serve As New Thread(Sub()
                                    Try
                                        While True
                                            Dim context = listener.GetContext()
                                            If withIcon AndAlso context.Request.Url.AbsolutePath = "/favicon.ico" Then
                                                context.Response.ContentType = "image/png"
                                                context.Response.ContentLength64 = icon.Length
                                                context.Response.OutputStream.Write(icon, 0, icon.Length)
                                            Else
                                                context.Response.StatusCode = 404
                                            End If
                                            context.Response.Close()
                                        End While
                                    Catch ex As Exception
                                        ' The listener was closed.
                                    End Try
                                End Sub)
        ' A background thread, so it does not keep the test process alive.
        serve.IsBackground = True
        serve.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener makes the waiting GetContext throw, and the catch ends the serving
        ' thread.
        listener.Close()
    End Sub
End Class
