' Defines the XML data classes and the client proxy for one RPC-style SOAP operation,
' ettevotja_rekvisiidid, against the AriregPort contract. AriregPortClient passes a request object
' to the channel that ClientBase supplies. The reply comes back through a ByRef argument as an
' ettevotja_rekvisiidid_vastus. That object holds an array of rekvisiidid_ettevote records, and
' each record holds one rekvisiidid_evaadress plus an array of rekvisiidid_maj_aruanne items.
' Every property setter stores its value first and then calls the class's own
' RaisePropertyChanged, so bound listeners see the new value. The Order values on the
' serialization attributes fix the element sequence that XmlSerializer writes and expects.
Option Compare Text
Option Strict On
Option Explicit On


Namespace RikService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://producers.arireg.xtee.riik.ee/producer/arireg")>  _
    Partial Public Class ettevotja_rekvisiidid_vastus
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Serialized as one wrapper element whose children are named "item". IsNullable:=false
        ''' means a Nothing entry is not written out as an xsi:nil item.
        ''' </summary>
        Private ettevotjadField() As rekvisiidid_ettevote
        
        ''' <summary>
        ''' Holds an xsd:integer as text, so the number is never parsed here. A value too large for
        ''' Int32 or Int64 still survives, and callers must convert it themselves.
        ''' </summary>
        Private leitud_ettevotjate_arvField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property ettevotjad() As rekvisiidid_ettevote()
            Get
                ' Returns the stored array itself. Changing its elements in place does not go
                ' through the setter, so no PropertyChanged is raised for those changes.
                Return Me.ettevotjadField
            End Get
            Set
                Me.ettevotjadField = value
                ' Raised after the field is assigned, so handlers that read the property see the
                ' new value. There is no equality check, so assigning the same value still raises
                ' the event.
                Me.RaisePropertyChanged("ettevotjad")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType:="integer" makes XmlSerializer write and read this string as an xsd:integer
        ''' element, not as xsd:string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer", Order:=1)>  _
        Public Property leitud_ettevotjate_arv() As String
            Get
                Return Me.leitud_ettevotjate_arvField
            End Get
            Set
                Me.leitud_ettevotjate_arvField = value
                Me.RaisePropertyChanged("leitud_ettevotjate_arv")
            End Set
        End Property
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the hidden PropertyChangedEvent backing field to a local. If another thread
            ' removes the last handler between the test and the call, the call still cannot hit
            ' Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is Me, and the name is the property name passed by the setter. A
                ' listener that compares names must use exactly these strings.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://producers.arireg.xtee.riik.ee/producer/arireg")>  _
    Partial Public Class rekvisiidid_ettevote
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private nimiField As String
        
        Private ariregistri_koodField As String
        
        Private kmkr_nrField As String
        
        Private ettevotja_staatusField As String
        
        Private ettevotja_staatus_tekstinaField As String
        
        ''' <summary>
        ''' Set at Order 5, between the status text and the Boolean flags. Reordering the Order
        ''' values would change the element sequence on the wire.
        ''' </summary>
        Private ettevotja_aadressField As rekvisiidid_evaadress
        
        ''' <summary>
        ''' Value field paired with info_kohustuse_taitmise_kohtaFieldSpecified, because a Boolean
        ''' defaults to False and cannot by itself show that the element was absent.
        ''' </summary>
        Private info_kohustuse_taitmise_kohtaField As Boolean
        
        ''' <summary>
        ''' XmlSerializer writes the element only when this is True, and sets it True when the
        ''' element is present on read. Setting the value alone does not set this flag, so callers
        ''' must set both.
        ''' </summary>
        Private info_kohustuse_taitmise_kohtaFieldSpecified As Boolean
        
        Private majandusaasta_aruandedField() As rekvisiidid_maj_aruanne
        
        ''' <summary>
        ''' Uses the same value/Specified pairing as info_kohustuse_taitmise_kohta. A reply without
        ''' this element leaves the value False and maksuvola_infoSpecified False.
        ''' </summary>
        Private maksuvola_infoField As Boolean
        
        Private maksuvola_infoFieldSpecified As Boolean
        
        Private teabesysteemi_linkField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property nimi() As String
            Get
                Return Me.nimiField
            End Get
            Set
                Me.nimiField = value
                Me.RaisePropertyChanged("nimi")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property ariregistri_kood() As String
            Get
                Return Me.ariregistri_koodField
            End Get
            Set
                Me.ariregistri_koodField = value
                Me.RaisePropertyChanged("ariregistri_kood")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property kmkr_nr() As String
            Get
                Return Me.kmkr_nrField
            End Get
            Set
                Me.kmkr_nrField = value
                Me.RaisePropertyChanged("kmkr_nr")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property ettevotja_staatus() As String
            Get
                Return Me.ettevotja_staatusField
            End Get
            Set
                Me.ettevotja_staatusField = value
                Me.RaisePropertyChanged("ettevotja_staatus")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property ettevotja_staatus_tekstina() As String
            Get
                Return Me.ettevotja_staatus_tekstinaField
            End Get
            Set
                Me.ettevotja_staatus_tekstinaField = value
                Me.RaisePropertyChanged("ettevotja_staatus_tekstina")
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable:=true makes a Nothing address go out as an element marked xsi:nil rather than
        ''' being left out, and an xsi:nil element read back yields Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=5)>  _
        Public Property ettevotja_aadress() As rekvisiidid_evaadress
            Get
                Return Me.ettevotja_aadressField
            End Get
            Set
                Me.ettevotja_aadressField = value
                Me.RaisePropertyChanged("ettevotja_aadress")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property info_kohustuse_taitmise_kohta() As Boolean
            Get
                Return Me.info_kohustuse_taitmise_kohtaField
            End Get
            Set
                Me.info_kohustuse_taitmise_kohtaField = value
                Me.RaisePropertyChanged("info_kohustuse_taitmise_kohta")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer finds it by its name, the
        ''' property name plus "Specified".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property info_kohustuse_taitmise_kohtaSpecified() As Boolean
            Get
                Return Me.info_kohustuse_taitmise_kohtaFieldSpecified
            End Get
            Set
                Me.info_kohustuse_taitmise_kohtaFieldSpecified = value
                Me.RaisePropertyChanged("info_kohustuse_taitmise_kohtaSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Array wrapper whose child elements are named "aruanne" rather than after the element
        ''' type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7),  _
         System.Xml.Serialization.XmlArrayItemAttribute("aruanne", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property majandusaasta_aruanded() As rekvisiidid_maj_aruanne()
            Get
                Return Me.majandusaasta_aruandedField
            End Get
            Set
                Me.majandusaasta_aruandedField = value
                Me.RaisePropertyChanged("majandusaasta_aruanded")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property maksuvola_info() As Boolean
            Get
                Return Me.maksuvola_infoField
            End Get
            Set
                Me.maksuvola_infoField = value
                Me.RaisePropertyChanged("maksuvola_info")
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for maksuvola_info to be serialized. For example, setting maksuvola_info to
        ''' True while this stays False sends no element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maksuvola_infoSpecified() As Boolean
            Get
                Return Me.maksuvola_infoFieldSpecified
            End Get
            Set
                Me.maksuvola_infoFieldSpecified = value
                Me.RaisePropertyChanged("maksuvola_infoSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property teabesysteemi_link() As String
            Get
                Return Me.teabesysteemi_linkField
            End Get
            Set
                Me.teabesysteemi_linkField = value
                Me.RaisePropertyChanged("teabesysteemi_link")
            End Set
        End Property
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Uses the same local-copy pattern as the other classes. Each class declares its own
            ' event and raise method, so listeners must subscribe to each object separately.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://producers.arireg.xtee.riik.ee/producer/arireg")>  _
    Partial Public Class rekvisiidid_evaadress
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private asukoht_ettevotja_aadressisField As String
        
        Private asukoha_ehak_koodField As String
        
        Private asukoha_ehak_tekstinaField As String
        
        Private indeks_ettevotja_aadressisField As String
        
        Private ads_adr_idField As String
        
        Private ads_sds_oidField As String
        
        Private ads_normaliseeritud_taisaadressField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The first four address parts are nillable: a Nothing value is written as an xsi:nil
        ''' element. The three ads_ parts lack IsNullable, so a Nothing value there is simply left
        ''' out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=0)>  _
        Public Property asukoht_ettevotja_aadressis() As String
            Get
                Return Me.asukoht_ettevotja_aadressisField
            End Get
            Set
                Me.asukoht_ettevotja_aadressisField = value
                Me.RaisePropertyChanged("asukoht_ettevotja_aadressis")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property asukoha_ehak_kood() As String
            Get
                Return Me.asukoha_ehak_koodField
            End Get
            Set
                Me.asukoha_ehak_koodField = value
                Me.RaisePropertyChanged("asukoha_ehak_kood")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=2)>  _
        Public Property asukoha_ehak_tekstina() As String
            Get
                Return Me.asukoha_ehak_tekstinaField
            End Get
            Set
                Me.asukoha_ehak_tekstinaField = value
                Me.RaisePropertyChanged("asukoha_ehak_tekstina")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property indeks_ettevotja_aadressis() As String
            Get
                Return Me.indeks_ettevotja_aadressisField
            End Get
            Set
                Me.indeks_ettevotja_aadressisField = value
                Me.RaisePropertyChanged("indeks_ettevotja_aadressis")
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a string with no DataType, so any identifier text passes through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property ads_adr_id() As String
            Get
                Return Me.ads_adr_idField
            End Get
            Set
                Me.ads_adr_idField = value
                Me.RaisePropertyChanged("ads_adr_id")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property ads_sds_oid() As String
            Get
                Return Me.ads_sds_oidField
            End Get
            Set
                Me.ads_sds_oidField = value
                Me.RaisePropertyChanged("ads_sds_oid")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property ads_normaliseeritud_taisaadress() As String
            Get
                Return Me.ads_normaliseeritud_taisaadressField
            End Get
            Set
                Me.ads_normaliseeritud_taisaadressField = value
                Me.RaisePropertyChanged("ads_normaliseeritud_taisaadress")
            End Set
        End Property
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' ConfigurationName ties this contract to the contract name used in client endpoint
    ''' configuration. Renaming it requires the same change in the application's configuration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://producers.arireg.xtee.riik.ee/producer/arireg", ConfigurationName:="RikService.AriregPort")>  _
    Public Interface AriregPort
        
        ''' <summary>
        ''' With Rpc style, the parameter names below become message part names. SupportFaults lets
        ''' SOAP faults from the service surface as FaultException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(Style:=System.ServiceModel.OperationFormatStyle.Rpc, SupportFaults:=true)>  _
        Function ettevotja_rekvisiidid(<System.ServiceModel.MessageParameterAttribute(Name:="keha"), System.Runtime.InteropServices.OutAttribute()> ByRef keha1 As Mellaria.SAF.SAFRIKNET.RikService.ettevotja_rekvisiidid_vastus, ByVal keha As Mellaria.SAF.SAFRIKNET.RikService.ettevotja_rekvisiidid_paring) As <System.ServiceModel.MessageParameterAttribute(Name:="paring")> Mellaria.SAF.SAFRIKNET.RikService.ettevotja_rekvisiidid_paring
    End Interface
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class AriregPortClient
        Inherits System.ServiceModel.ClientBase(Of Mellaria.SAF.SAFRIKNET.RikService.AriregPort)
        Implements Mellaria.SAF.SAFRIKNET.RikService.AriregPort
        
        ''' <summary>
        ''' Reads the endpoint for this contract from the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint with this name, which is needed when several endpoints
        ''' share the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration but replaces its address with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because the binding and the address are both supplied in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function ettevotja_rekvisiidid(ByRef keha1 As Mellaria.SAF.SAFRIKNET.RikService.ettevotja_rekvisiidid_vastus, ByVal keha As Mellaria.SAF.SAFRIKNET.RikService.ettevotja_rekvisiidid_paring) As Mellaria.SAF.SAFRIKNET.RikService.ettevotja_rekvisiidid_paring Implements Mellaria.SAF.SAFRIKNET.RikService.AriregPort.ettevotja_rekvisiidid
            ' Channel creates and opens the proxy on first use. The ByRef keha1 is passed straight
            ' through, so the reply object lands in the caller's variable. Communication errors
            ' and faults propagate to the caller, and a faulted client must be discarded.
            Return MyBase.Channel.ettevotja_rekvisiidid(keha1, keha)
        End Function
    End Class
    
End Namespace
