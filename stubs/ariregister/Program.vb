' The register stand-in: serves the business register's ettevotja_rekvisiidid query over HTTPS on
' localhost, computing each reply from the request and the companies in register.xml.
' Started by the script "start" beside it: ariregister.exe PORT USERNAME PASSWORD DATAFILE
Module Program

    Const Ns As String = "http://producers.arireg.xtee.riik.ee/producer/arireg"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Sub Main(args As String())
        Dim register As ettevotja_rekvisiidid_vastus
        Using data = IO.File.OpenRead(args(3))
            register = New XmlSerializer(GetType(ettevotja_rekvisiidid_vastus)).Deserialize(data)
        End Using
        Dim listener As New HttpListener()
        listener.Prefixes.Add("https://localhost:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Serving https://localhost:" & args(0) & "/")
        Do
            Dim context = listener.GetContext()
            Try
                Answer(context, register.ettevotjad, args(1), args(2))
            Catch ex As Exception
                Fault(context, ex.Message)
            End Try
        Loop
    End Sub

    Sub Answer(context As HttpListenerContext, companies As rekvisiidid_ettevote(), username As String, password As String)
        Dim doc As New XmlDocument()
        doc.Load(context.Request.InputStream)
        Dim keha As XmlElement = doc.GetElementsByTagName("ettevotja_rekvisiidid", Ns)(0).SelectSingleNode("*[local-name()='keha']")
        Dim request As ettevotja_rekvisiidid_paring = New XmlSerializer(GetType(ettevotja_rekvisiidid_paring), New XmlRootAttribute("keha") With {.Namespace = keha.NamespaceURI}).Deserialize(New XmlNodeReader(keha))
        If request.ariregister_kasutajanimi <> username OrElse request.ariregister_parool <> password Then
            Fault(context, "Access denied: wrong ariregister_kasutajanimi or ariregister_parool")
            Return
        End If
        If request.ariregistri_kood = "" AndAlso request.nimi = "" Then
            Fault(context, "Search criterion missing: give ariregistri_kood or nimi")
            Return
        End If
        Dim found = companies.Where(Function(c) (c.ettevotja_staatus <> "K" OrElse request.otsida_kehtetud_nimed.GetValueOrDefault()) AndAlso
            If(request.ariregistri_kood <> "", c.ariregistri_kood = request.ariregistri_kood,
               c.nimi.IndexOf(request.nimi, StringComparison.OrdinalIgnoreCase) >= 0)).ToArray()
        Dim reply As New ettevotja_rekvisiidid_vastus With {.leitud_ettevotjate_arv = CStr(found.Length), .ettevotjad = found}
        If request.ettevotjate_arv_valjundis IsNot Nothing Then reply.ettevotjad = found.Take(CInt(request.ettevotjate_arv_valjundis)).ToArray()
        Send(context, 200, Sub(w)
                               w.WriteStartElement("ettevotja_rekvisiididResponse", Ns)
                               Part(w, "paring", request)
                               Part(w, "keha", reply)
                           End Sub)
    End Sub

    Sub Part(w As XmlWriter, name As String, value As Object)
        Call New XmlSerializer(value.GetType(), New XmlRootAttribute(name) With {.Namespace = Ns}).Serialize(w, value)
    End Sub

    Sub Fault(context As HttpListenerContext, message As String)
        Send(context, 500, Sub(w)
                               w.WriteStartElement("s", "Fault", SoapNs)
                               w.WriteElementString("faultcode", "s:Client")
                               w.WriteElementString("faultstring", message)
                           End Sub)
    End Sub

    Sub Send(context As HttpListenerContext, status As Integer, writeBody As Action(Of XmlWriter))
        Dim buffer As New IO.MemoryStream()
        Using w = XmlWriter.Create(buffer, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
            w.WriteStartElement("s", "Envelope", SoapNs)
            w.WriteStartElement("s", "Body", SoapNs)
            writeBody(w)
            w.WriteEndDocument()
        End Using
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(buffer.ToArray(), 0, buffer.Length)
        context.Response.Close()
    End Sub
End Module
