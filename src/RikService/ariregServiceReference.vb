' Declares the XML-serialisable request message for the ettevotja_rekvisiidid query and a
' rekvisiidid_maj_aruanne record, both bound to the same producer namespace. Every property writes
' its private field and then raises PropertyChanged with its own name, so reads are plain and
' writes are observable. Element order on the wire comes from the Order values, not from
' declaration order. Optional value-typed elements are paired with a Specified Boolean that never
' appears in the XML but decides whether the element is written, and is set when one is read.
Option Strict On
Option Explicit On


Namespace RikService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://producers.arireg.xtee.riik.ee/producer/arireg")>  _
    Partial Public Class ettevotja_rekvisiidid_paring
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields hold exactly what callers assign; no property checks or trims its value.
        ''' </summary>
        Private ariregister_kasutajanimiField As String
        
        Private ariregister_paroolField As String
        
        Private ariregister_valjundi_formaatField As String
        
        Private nimiField As String
        
        Private ariregistri_koodField As String
        
        Private ettevotjate_arv_valjundisField As String
        
        ''' <summary>
        ''' Nullable plus a Specified flag gives three outcomes on output: flag False omits the
        ''' element, flag True with Nothing writes an xsi:nil element, and flag True with a value
        ''' writes true or false.
        ''' </summary>
        Private otsida_kehtetud_nimedField As System.Nullable(Of Boolean)
        
        Private otsida_kehtetud_nimedFieldSpecified As Boolean
        
        Private naidata_aruandeidField As System.Nullable(Of Boolean)
        
        Private naidata_aruandeidFieldSpecified As Boolean
        
        Private keelField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=0)>  _
        Public Property ariregister_kasutajanimi() As String
            Get
                ' Username and password travel in the message body; because the element is
                ' nullable, Nothing is written as an xsi:nil element instead of being dropped.
                Return Me.ariregister_kasutajanimiField
            End Get
            Set
                Me.ariregister_kasutajanimiField = value
                Me.RaisePropertyChanged("ariregister_kasutajanimi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property ariregister_parool() As String
            Get
                Return Me.ariregister_paroolField
            End Get
            Set
                Me.ariregister_paroolField = value
                Me.RaisePropertyChanged("ariregister_parool")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=2)>  _
        Public Property ariregister_valjundi_formaat() As String
            Get
                ' RIKCompanyInfo never assigns the output format, so its requests carry this
                ' element as nil.
                Return Me.ariregister_valjundi_formaatField
            End Get
            Set
                Me.ariregister_valjundi_formaatField = value
                Me.RaisePropertyChanged("ariregister_valjundi_formaat")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property nimi() As String
            Get
                ' Not nullable, so Nothing omits the name element, while an empty string still
                ' writes an empty element; RIKCompanyInfo passes an empty string when searching by
                ' code.
                Return Me.nimiField
            End Get
            Set
                Me.nimiField = value
                Me.RaisePropertyChanged("nimi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer", Order:=4)>  _
        Public Property ariregistri_kood() As String
            Get
                ' The schema type is integer but the value is kept as text, so long codes are
                ' never rounded or overflowed on the way out.
                Return Me.ariregistri_koodField
            End Get
            Set
                Me.ariregistri_koodField = value
                Me.RaisePropertyChanged("ariregistri_kood")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer", Order:=5)>  _
        Public Property ettevotjate_arv_valjundis() As String
            Get
                ' Also integer text; RIKCompanyInfo sets it only for counts 1 to 100, otherwise it
                ' stays Nothing and the element is left out.
                Return Me.ettevotjate_arv_valjundisField
            End Get
            Set
                Me.ettevotjate_arv_valjundisField = value
                Me.RaisePropertyChanged("ettevotjate_arv_valjundis")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=6)>  _
        Public Property otsida_kehtetud_nimed() As System.Nullable(Of Boolean)
            Get
                Return Me.otsida_kehtetud_nimedField
            End Get
            Set
                ' Assigning a value does not set otsida_kehtetud_nimedSpecified; callers must set
                ' both, as RIKCompanyInfo does, or the element is not sent.
                Me.otsida_kehtetud_nimedField = value
                Me.RaisePropertyChanged("otsida_kehtetud_nimed")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property otsida_kehtetud_nimedSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; the serializer reads it by name
                ' to decide about otsida_kehtetud_nimed.
                Return Me.otsida_kehtetud_nimedFieldSpecified
            End Get
            Set
                Me.otsida_kehtetud_nimedFieldSpecified = value
                Me.RaisePropertyChanged("otsida_kehtetud_nimedSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=7)>  _
        Public Property naidata_aruandeid() As System.Nullable(Of Boolean)
            Get
                ' RIKCompanyInfo sets neither this nor naidata_aruandeidSpecified, so the flag
                ' stays False and the element is absent from its requests.
                Return Me.naidata_aruandeidField
            End Get
            Set
                Me.naidata_aruandeidField = value
                Me.RaisePropertyChanged("naidata_aruandeid")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property naidata_aruandeidSpecified() As Boolean
            Get
                Return Me.naidata_aruandeidFieldSpecified
            End Get
            Set
                Me.naidata_aruandeidFieldSpecified = value
                Me.RaisePropertyChanged("naidata_aruandeidSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property keel() As String
            Get
                ' This element is not nullable, so leaving it Nothing omits it.
                Return Me.keelField
            End Get
            Set
                Me.keelField = value
                Me.RaisePropertyChanged("keel")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by every setter, including those the serializer calls while reading, so listeners
        ''' see one notification per element read.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reading the delegate into a local first means a handler removed after the check
            ' cannot turn the call into a null invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2053.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://producers.arireg.xtee.riik.ee/producer/arireg")>  _
    Partial Public Class rekvisiidid_maj_aruanne
        Inherits Object
        Implements Global.System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' aasta is an Integer whose default 0 cannot mean absent, so aastaFieldSpecified records
        ''' whether a year was actually given.
        ''' </summary>
        Private aastaField As Integer
        
        Private aastaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Date fields use the schema date type, so only the day is written and any time of day is
        ''' dropped; each has its own Specified flag.
        ''' </summary>
        Private majandusaasta_algusField As Date
        
        Private majandusaasta_algusFieldSpecified As Boolean
        
        Private majandusaasta_loppField As Date
        
        Private majandusaasta_loppFieldSpecified As Boolean
        
        ''' <summary>
        ''' A plain string without a Specified flag; Nothing simply omits it.
        ''' </summary>
        Private aruande_liikField As String
        
        Private esitamise_aegField As Date
        
        Private esitamise_aegFieldSpecified As Boolean
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute(Form:=Global.System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property aasta() As Integer
            Get
                Return Me.aastaField
            End Get
            Set
                Me.aastaField = value
                Me.RaisePropertyChanged("aasta")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property aastaSpecified() As Boolean
            Get
                ' After reading, False means the year element was missing and aasta holds 0, not a
                ' real year.
                Return Me.aastaFieldSpecified
            End Get
            Set
                Me.aastaFieldSpecified = value
                Me.RaisePropertyChanged("aastaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute(Form:=Global.System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date", Order:=1)>  _
        Public Property majandusaasta_algus() As Date
            Get
                Return Me.majandusaasta_algusField
            End Get
            Set
                Me.majandusaasta_algusField = value
                Me.RaisePropertyChanged("majandusaasta_algus")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property majandusaasta_algusSpecified() As Boolean
            Get
                Return Me.majandusaasta_algusFieldSpecified
            End Get
            Set
                Me.majandusaasta_algusFieldSpecified = value
                Me.RaisePropertyChanged("majandusaasta_algusSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute(Form:=Global.System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date", Order:=2)>  _
        Public Property majandusaasta_lopp() As Date
            Get
                Return Me.majandusaasta_loppField
            End Get
            Set
                Me.majandusaasta_loppField = value
                Me.RaisePropertyChanged("majandusaasta_lopp")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property majandusaasta_loppSpecified() As Boolean
            Get
                Return Me.majandusaasta_loppFieldSpecified
            End Get
            Set
                Me.majandusaasta_loppFieldSpecified = value
                Me.RaisePropertyChanged("majandusaasta_loppSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute(Form:=Global.System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property aruande_liik() As String
            Get
                Return Me.aruande_liikField
            End Get
            Set
                Me.aruande_liikField = value
                Me.RaisePropertyChanged("aruande_liik")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute(Form:=Global.System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date", Order:=4)>  _
        Public Property esitamise_aeg() As Date
            Get
                ' Serialised with the date type as well, so any time part of this value is lost on
                ' output.
                Return Me.esitamise_aegField
            End Get
            Set
                Me.esitamise_aegField = value
                Me.RaisePropertyChanged("esitamise_aeg")
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esitamise_aegSpecified() As Boolean
            Get
                Return Me.esitamise_aegFieldSpecified
            End Get
            Set
                ' Specified setters raise PropertyChanged too, so a listener can tell when a value
                ' becomes present or absent.
                Me.esitamise_aegFieldSpecified = value
                Me.RaisePropertyChanged("esitamise_aegSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate to a local before invoking it, as the request class does.
            Dim propertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
