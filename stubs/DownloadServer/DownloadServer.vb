' Stand-in for the package download server, which can't be had here. It takes the requests that a
' proxy gets: https through http_proxy opens a tunnel (CONNECT) in which this server speaks TLS with
' a certificate of its own, which it makes trusted for the current user as Mono reads it (a PEM file
' named by subject hash in ApplicationData/.mono/new-certs/Trust). It serves the file that the URL's
' path names under a folder: 200 with Content-Length, or 404.
' Usage: DownloadServer.exe <folder> <port, 0 for a free one> [bytes per second]; prints its port.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading
Imports Org.BouncyCastle.Asn1.X509
Imports Org.BouncyCastle.Crypto.Generators
Imports Org.BouncyCastle.Crypto.Operators
Imports Org.BouncyCastle.Pkcs
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.X509

Public Module DownloadServer

    Sub Main(args As String())
        Dim listener As TcpListener = Start(args(0), CInt(args(1)), If(args.Length > 2, CInt(args(2)), 0))
        Console.WriteLine(CType(listener.LocalEndpoint, IPEndPoint).Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Listens on loopback, serving each connection on its own thread, until stopped.</summary>
    Public Function Start(folder As String, port As Integer, bytesPerSecond As Integer) As TcpListener
        Dim certificate As X509Certificate2 = CreateTrustedCertificate()
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accepting As New Thread(
            Sub()
                Try
                    Do
                        Dim client As TcpClient = listener.AcceptTcpClient()
                        Call New Thread(Sub() Serve(client, folder, bytesPerSecond, certificate)) With {.IsBackground = True}.Start()
                    Loop
                Catch ex As SocketException
                    ' The listener was stopped.
                End Try
            End Sub) With {.IsBackground = True}
        accepting.Start()
        Return listener
    End Function

    Private Sub Serve(client As TcpClient, folder As String, bytesPerSecond As Integer, certificate As X509Certificate2)
        Try
            Using stream As NetworkStream = client.GetStream(), reader As New StreamReader(stream)
                ' CONNECT software-downloads.example:443 and its headers; the tunnel is this connection.
                Do Until String.IsNullOrEmpty(reader.ReadLine())
                Loop
                Dim established As Byte() = Encoding.ASCII.GetBytes($"HTTP/1.1 200 Connection established{vbCrLf}{vbCrLf}")
                stream.Write(established, 0, established.Length)

                Using tls As New SslStream(stream)
                    tls.AuthenticateAsServer(certificate)
                    Dim request As New StreamReader(tls)
                    Dim target As String = request.ReadLine().Split(" "c)(1)
                    Do Until String.IsNullOrEmpty(request.ReadLine())
                    Loop
                    Dim file As String = Path.Combine(folder, Uri.UnescapeDataString(target).TrimStart("/"c))
                    If Not IO.File.Exists(file) Then
                        WriteHeader(tls, "404 Not Found", 0)
                        Return
                    End If

                    Dim data As Byte() = IO.File.ReadAllBytes(file)
                    WriteHeader(tls, "200 OK", data.Length)
                    ' A tenth of the rate every 100 ms, or all at once.
                    Dim chunk As Integer = If(bytesPerSecond > 0, Math.Max(1, bytesPerSecond \ 10), Math.Max(1, data.Length))
                    For offset As Integer = 0 To data.Length - 1 Step chunk
                        tls.Write(data, offset, Math.Min(chunk, data.Length - offset))
                        If bytesPerSecond > 0 Then Thread.Sleep(100)
                    Next
                End Using
            End Using
        Catch ex As Exception
            ' The client went away, e.g. a cancelled download (Mono's SslStream wraps the IOException).
        Finally
            client.Close()
        End Try
    End Sub

    Private Sub WriteHeader(stream As Stream, status As String, length As Integer)
        Dim header As Byte() = Encoding.ASCII.GetBytes($"HTTP/1.1 {status}{vbCrLf}Content-Length: {length}{vbCrLf}Connection: close{vbCrLf}{vbCrLf}")
        stream.Write(header, 0, header.Length)
    End Sub

    ''' <summary>A self-signed certificate for the download server's host name, with its key, put
    ''' where Mono's TLS looks for the current user's trusted roots.</summary>
    Private Function CreateTrustedCertificate() As X509Certificate2
        Dim random As New SecureRandom()
        Dim keys As New RsaKeyPairGenerator()
        keys.Init(New Org.BouncyCastle.Crypto.KeyGenerationParameters(random, 2048))
        Dim pair As Org.BouncyCastle.Crypto.AsymmetricCipherKeyPair = keys.GenerateKeyPair()
        Dim name As New X509Name("CN=software-downloads.example")
        Dim generator As New X509V3CertificateGenerator()
        generator.SetSerialNumber(Org.BouncyCastle.Math.BigInteger.ValueOf(Date.UtcNow.Ticks))
        generator.SetIssuerDN(name)
        generator.SetSubjectDN(name)
        generator.SetNotBefore(Date.UtcNow.AddDays(-1))
        generator.SetNotAfter(Date.UtcNow.AddYears(1))
        generator.SetPublicKey(pair.Public)
        generator.AddExtension(X509Extensions.SubjectAlternativeName, False, New GeneralNames(New GeneralName(GeneralName.DnsName, "software-downloads.example")))
        Dim issued As Org.BouncyCastle.X509.X509Certificate = generator.Generate(New Asn1SignatureFactory("SHA256WITHRSA", pair.Private, random))

        ' The hash is OpenSSL's: SHA-1 of the subject's RDN set (already canonical here), first four bytes.
        Dim subject As Byte() = issued.SubjectDN.GetEncoded()
        Dim hash As UInteger = BitConverter.ToUInt32(SHA1.Create().ComputeHash(subject, 2, subject.Length - 2), 0)
        Dim trust As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), ".mono", "new-certs", "Trust")
        Directory.CreateDirectory(trust)
        File.WriteAllText(Path.Combine(trust, $"{hash:x8}.0"), $"-----BEGIN CERTIFICATE-----{vbLf}{Convert.ToBase64String(issued.GetEncoded(), Base64FormattingOptions.InsertLineBreaks)}{vbLf}-----END CERTIFICATE-----{vbLf}")

        Dim store As Pkcs12Store = New Pkcs12StoreBuilder().Build()
        store.SetKeyEntry("server", New AsymmetricKeyEntry(pair.Private), {New X509CertificateEntry(issued)})
        Using pfx As New MemoryStream()
            store.Save(pfx, "server".ToCharArray(), random)
            Return New X509Certificate2(pfx.ToArray(), "server")
        End Using
    End Function

End Module
