' Queries the remote ettevotja_rekvisiidid operation by company name or by registry code and keeps
' the result in three forms: the typed response, its XML text and the parsed root element. Callers
' set URL, credentials, ResponseCount and SearchAlsoDeadCompanies first. The first lookup builds
' the client through Init, and later lookups reuse it. Both public lookups run through
' _GetCompanyInfo, which logs the step reached on failure, stores the message in LastError and
' rethrows.
Option Compare Text
Option Strict On
Option Explicit On
Imports System.ServiceModel

Public Class RIKCompanyInfo

    ''' <summary>
    ''' Both copies of the last response persist between calls; mBody is emptied at the start of
    ''' each lookup, but mResponseXML still holds the previous element if the next lookup fails.
    ''' </summary>
    Private mResponseXML As Xml.XmlElement
    Private mBody As String
    Private mErrText As String
    ''' <summary>
    ''' Built once by Init and reused, so URL or credential changes after the first lookup reach the
    ''' client only if Init runs again, though each request body always carries the current Username
    ''' and Password.
    ''' </summary>
    Private mClient As RikService.AriregPortClient
    Private mResponse As RikService.ettevotja_rekvisiidid_vastus
    Private _URL As String
    Private _Password As String
    Private _Username As String
    Private _ResponseCount As Integer
    Private _SearchAlsoDeadCompanies As Boolean

    Public ReadOnly Property ResponseXML() As Xml.XmlElement
        Get
            Return mResponseXML
        End Get
    End Property

    Public ReadOnly Property ResponseXMLString() As String
        Get
            Return mBody
        End Get
    End Property

    Public ReadOnly Property LastError() As String
        Get
            Return mErrText
        End Get
    End Property

    Public Property URL() As String
        Set(ByVal pURL As String)
            _URL = pURL
        End Set
        Get
            Return _URL
        End Get
    End Property
    Public Property Password() As String
        Set(ByVal pPassword As String)
            _Password = pPassword
        End Set
        Get
            Return _Password
        End Get
    End Property
    Public Property Username() As String
        Set(ByVal pUsername As String)
            _Username = pUsername
        End Set
        Get
            Return _Username
        End Get
    End Property

    ''' <summary>
    ''' Only 1 through 100 is passed on; 0, negatives or 150 leave the count out of the request.
    ''' </summary>
    Public Property ResponseCount() As Integer
        Set(ByVal pResponseCount As Integer)
            _ResponseCount = pResponseCount
        End Set
        Get
            Return _ResponseCount
        End Get
    End Property

    Public Property SearchAlsoDeadCompanies() As Boolean
        Set(ByVal pSearchAlsoDeadCompanies As Boolean)
            _SearchAlsoDeadCompanies = pSearchAlsoDeadCompanies
        End Set
        Get
            Return _SearchAlsoDeadCompanies
        End Get
    End Property

    Public ReadOnly Property Response As RikService.ettevotja_rekvisiidid_vastus
        Get
            Return mResponse
        End Get
    End Property

    Public Function GetCompanyInfoByRegNo(Regno As String) As Boolean
        Return _GetCompanyInfo("", Regno)
    End Function

    Public Function GetCompanyInfo(CompanyName As String) As Boolean
        Return _GetCompanyInfo(CompanyName, "")
    End Function

    Private Function _GetCompanyInfo(CompanyName As String, Regno As String) As Boolean

        ' xStep marks progress for the log message; for example, a service fault leaves it at 20,
        ' and an unparsable response document leaves it at 25.
        Dim xStep As Integer = 1
        Dim i_Request As RikService.ettevotja_rekvisiidid_paring
        Dim xmlSer As System.Xml.Serialization.XmlSerializer
        Dim stringBuilder As System.Text.StringBuilder
        Dim writer As System.Xml.XmlWriter
        Dim xmlDoc As System.Xml.XmlDocument
        mErrText = ""
        xStep = 2
        mBody = ""
        xStep = 3
        Try
            xStep = 4
            ' Points the shared log file used by WriteLog into the application data folder on
            ' every lookup.
            mLogFileName = IO.Path.Combine(GetAppDataFolder(), "Mellaria\SAF\RIK\RIKCompanyInfo.log")
            xStep = 5
            If mClient Is Nothing Then
                xStep = 6
                Init()
                xStep = 7
            End If
            xStep = 8
            i_Request = New RikService.ettevotja_rekvisiidid_paring()
            xStep = 9
            With i_Request
                xStep = 10
                .ariregister_kasutajanimi = Me.Username
                xStep = 11
                .ariregister_parool = Me.Password
                xStep = 12
                .ariregistri_kood = Regno
                xStep = 13
                .nimi = CompanyName
                xStep = 14
                If Me.ResponseCount > 0 AndAlso Me.ResponseCount < 101 Then
                    xStep = 15
                    .ettevotjate_arv_valjundis = CStr(Me.ResponseCount)
                    xStep = 16
                End If
                xStep = 17
                .otsida_kehtetud_nimed = Me.SearchAlsoDeadCompanies
                ' Without the Specified flag set, the serializer would drop otsida_kehtetud_nimed
                ' even when its value is False.
                .otsida_kehtetud_nimedSpecified = True
                xStep = 18
            End With
            xStep = 19
            ' Replaced before the call, so after a failed call Response is a new object and not
            ' the previous result.
            mResponse = New RikService.ettevotja_rekvisiidid_vastus()
            xStep = 20
            mClient.ettevotja_rekvisiidid(mResponse, i_Request)
            xStep = 21
            stringBuilder = New System.Text.StringBuilder()
            ' Serialising the typed response and parsing it again gives callers both the XML text
            ' and an element tree.
            writer = System.Xml.XmlWriter.Create(stringBuilder)
            xStep = 22
            xmlSer = New System.Xml.Serialization.XmlSerializer(GetType(RikService.ettevotja_rekvisiidid_vastus))
            xStep = 23
            xmlSer.Serialize(writer, mResponse)
            xStep = 24
            mBody = stringBuilder.ToString()
            xStep = 25
            xmlDoc = New System.Xml.XmlDocument()
            xmlDoc.LoadXml(mBody)
            mResponseXML = xmlDoc.DocumentElement
            xStep = 26
            ' This function never returns False. On failure the message goes to LastError and the log,
            ' and the exception is rethrown with its original stack trace.
            Return True


        Catch e As Exception
            WriteLog("RIKCompanyInfo failed at step " & xStep & ": " & e.Message)
            xStep = 27
            mErrText = e.Message
            xStep = 28
            Throw
        End Try
    End Function
    Public Sub Init()


        ' Transport mode needs an https URL; the raised size limits keep large result lists from
        ' being rejected.
        Dim binding As BasicHttpBinding = New BasicHttpBinding(BasicHttpSecurityMode.Transport)
        binding.Name = "AriregBinding"
        binding.MaxReceivedMessageSize = Integer.MaxValue
        binding.MaxBufferPoolSize = Integer.MaxValue
        binding.MaxBufferSize = Integer.MaxValue

        ' Empty settings receive fixed defaults through the properties, so the getters afterwards
        ' report what the client uses.
        If Password = "" Then Password = "<password>"
        If Username = "" Then Username = "<username>"
        If URL = "" Then URL = "https://ariregxml.rik.ee/"
        Dim endpoint As EndpointAddress = New EndpointAddress(URL)
        mClient = New RikService.AriregPortClient(binding, endpoint)
        ' Credentials go to the client here and also into each request body in _GetCompanyInfo.
        mClient.ClientCredentials.UserName.UserName = Me.Username
        mClient.ClientCredentials.UserName.Password = Me.Password
    End Sub


End Class
