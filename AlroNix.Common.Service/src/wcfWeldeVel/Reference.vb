Option Strict On
Option Explicit On


Namespace wcfWeldeVel
    
    ''' <summary>
    ''' Activation status exchanged with the service. The contract name and namespace must match the
    ''' server's type, or the members arrive as defaults. Being a Structure, it is copied on every
    ''' assignment, and its event subscribers are copied with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Service.StatoAttivazione", [Namespace]:="http://schemas.datacontract.org/2004/07/DTWcfService"),  _
     System.SerializableAttribute()>  _
    Public Structure ServiceStatoAttivazione
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps members the server sends that this contract does not declare, so they survive when
        ''' the value is sent back. NonSerialized keeps the field out of binary serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary serialization accept data that lacks this field, leaving its
        ''' default value. The same holds for each field below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttivazioneVersionePrecedenteField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CambiEseguitiField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CambiPossibiliField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceProgrammaField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LicenzeMaxSuperateField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LicenzeRilasciateField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LicenzeSoftwareDisponibiliField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MainCodiceProgrammaField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeProgrammaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RisultatoField As ServiceRisultatoAttivazione
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoftwarePossedutoField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As ServiceTipoAttivazione
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersioneField As Integer
        
        ''' <summary>
        ''' Hidden from property grids, since it only carries unknown data and is filled by the
        ''' serializer.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember puts the property on the wire. The property name, not the backing field, is
        ''' the member name the server sees.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AttivazioneVersionePrecedente() As Boolean
            Get
                Return Me.AttivazioneVersionePrecedenteField
            End Get
            Set
                ' The event fires only on a real change. Equals compares by value, so assigning
                ' the current value again raises nothing.
                If (Me.AttivazioneVersionePrecedenteField.Equals(value) <> true) Then
                    Me.AttivazioneVersionePrecedenteField = value
                    Me.RaisePropertyChanged("AttivazioneVersionePrecedente")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CambiEseguiti() As Integer
            Get
                Return Me.CambiEseguitiField
            End Get
            Set
                If (Me.CambiEseguitiField.Equals(value) <> true) Then
                    Me.CambiEseguitiField = value
                    Me.RaisePropertyChanged("CambiEseguiti")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CambiPossibili() As Integer
            Get
                Return Me.CambiPossibiliField
            End Get
            Set
                If (Me.CambiPossibiliField.Equals(value) <> true) Then
                    Me.CambiPossibiliField = value
                    Me.RaisePropertyChanged("CambiPossibili")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceProgramma() As Integer
            Get
                Return Me.CodiceProgrammaField
            End Get
            Set
                If (Me.CodiceProgrammaField.Equals(value) <> true) Then
                    Me.CodiceProgrammaField = value
                    Me.RaisePropertyChanged("CodiceProgramma")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LicenzeMaxSuperate() As Boolean
            Get
                Return Me.LicenzeMaxSuperateField
            End Get
            Set
                If (Me.LicenzeMaxSuperateField.Equals(value) <> true) Then
                    Me.LicenzeMaxSuperateField = value
                    Me.RaisePropertyChanged("LicenzeMaxSuperate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LicenzeRilasciate() As Integer
            Get
                Return Me.LicenzeRilasciateField
            End Get
            Set
                If (Me.LicenzeRilasciateField.Equals(value) <> true) Then
                    Me.LicenzeRilasciateField = value
                    Me.RaisePropertyChanged("LicenzeRilasciate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LicenzeSoftwareDisponibili() As Integer
            Get
                Return Me.LicenzeSoftwareDisponibiliField
            End Get
            Set
                If (Me.LicenzeSoftwareDisponibiliField.Equals(value) <> true) Then
                    Me.LicenzeSoftwareDisponibiliField = value
                    Me.RaisePropertyChanged("LicenzeSoftwareDisponibili")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MainCodiceProgramma() As Integer
            Get
                Return Me.MainCodiceProgrammaField
            End Get
            Set
                If (Me.MainCodiceProgrammaField.Equals(value) <> true) Then
                    Me.MainCodiceProgrammaField = value
                    Me.RaisePropertyChanged("MainCodiceProgramma")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NomeProgramma() As String
            Get
                Return Me.NomeProgrammaField
            End Get
            Set
                ' Strings are compared by reference here. Assigning an equal string that is a
                ' different instance, such as a new "ABC" over a stored "ABC", still raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.NomeProgrammaField, value) <> true) Then
                    Me.NomeProgrammaField = value
                    Me.RaisePropertyChanged("NomeProgramma")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Risultato() As ServiceRisultatoAttivazione
            Get
                Return Me.RisultatoField
            End Get
            Set
                ' The enum value compares by value, just like the integer and Boolean fields.
                If (Me.RisultatoField.Equals(value) <> true) Then
                    Me.RisultatoField = value
                    Me.RaisePropertyChanged("Risultato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SoftwarePosseduto() As Boolean
            Get
                Return Me.SoftwarePossedutoField
            End Get
            Set
                If (Me.SoftwarePossedutoField.Equals(value) <> true) Then
                    Me.SoftwarePossedutoField = value
                    Me.RaisePropertyChanged("SoftwarePosseduto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As ServiceTipoAttivazione
            Get
                Return Me.TipoField
            End Get
            Set
                If (Me.TipoField.Equals(value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Versione() As Integer
            Get
                Return Me.VersioneField
            End Get
            Set
                If (Me.VersioneField.Equals(value) <> true) Then
                    Me.VersioneField = value
                    Me.RaisePropertyChanged("Versione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers are stored inside the structure itself. A handler attached to one copy is not
        ''' notified of changes made through another copy.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first, so a handler removed between the test and
            ' the call cannot cause a NullReferenceException.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' Key and IV pair returned by GetKey. Both travel as plain byte arrays, and no size checks are
    ''' made here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Service.KeyPair", [Namespace]:="http://schemas.datacontract.org/2004/07/DTWcfService"),  _
     System.SerializableAttribute()>  _
    Public Structure ServiceKeyPair
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Either array can be absent from the reply and then stays Nothing, so readers must test
        ''' it before use.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IVField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KeyField() As Byte
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IV() As Byte()
            Get
                Return Me.IVField
            End Get
            Set
                ' Arrays compare by reference. Writing a different array with the same bytes still
                ' raises the event, while changing bytes inside the current array raises nothing.
                If (Object.ReferenceEquals(Me.IVField, value) <> true) Then
                    Me.IVField = value
                    Me.RaisePropertyChanged("IV")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Key() As Byte()
            Get
                Return Me.KeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KeyField, value) <> true) Then
                    Me.KeyField = value
                    Me.RaisePropertyChanged("Key")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Uses the same local-copy pattern as ServiceStatoAttivazione, so a handler list that
            ' empties between the test and the call is not invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' Typed client for the license service. Every operation passes its arguments unchanged to the
    ''' channel that ClientBase builds from the endpoint and returns the service's result. Endpoint
    ''' changes, including those made by ProxyServer.SetProxySettings, should be in place before the
    ''' first call opens the channel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WeldeVelServClient
        Inherits System.ServiceModel.ClientBase(Of wcfWeldeVel.IWeldeVelServ)
        Implements wcfWeldeVel.IWeldeVelServ
        
        ''' <summary>
        ''' Uses the single endpoint for this contract in the application configuration. ClientBase
        ''' throws when none or more than one is configured.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint from the configuration file, which is needed when several
        ''' endpoints exist for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding from the named endpoint but sends to the given address instead of the
        ''' configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, with no configuration lookup, so proxy and security
        ''' settings come only from the binding passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Every method below is a remote call. Network or service failures surface as exceptions
        ''' from the channel, not through the return value.
        ''' </summary>
        Public Function CheckConnection() As Boolean Implements wcfWeldeVel.IWeldeVelServ.CheckConnection
            Return MyBase.Channel.CheckConnection
        End Function
        
        ''' <summary>
        ''' Returns the service's Integer answer for the credentials as it is. No interpretation of
        ''' that number is made on this side.
        ''' </summary>
        Public Function ControlloIdentità(ByVal username As String, ByVal password As String) As Integer Implements wcfWeldeVel.IWeldeVelServ.ControlloIdentità
            Return MyBase.Channel.ControlloIdentità(username, password)
        End Function
        
        ''' <summary>
        ''' The reply is an array, so one request can yield several status entries or none.
        ''' </summary>
        Public Function GetStatoAttivazione(ByVal b() As Byte) As wcfWeldeVel.ServiceStatoAttivazione() Implements wcfWeldeVel.IWeldeVelServ.GetStatoAttivazione
            Return MyBase.Channel.GetStatoAttivazione(b)
        End Function
        
        ''' <summary>
        ''' Same result type as GetStatoAttivazione, with the customer ID sent alongside the bytes.
        ''' </summary>
        Public Function StatoAttivazioneFileUploadBytes(ByVal b() As Byte, ByVal idCliente As Integer) As wcfWeldeVel.ServiceStatoAttivazione() Implements wcfWeldeVel.IWeldeVelServ.StatoAttivazioneFileUploadBytes
            Return MyBase.Channel.StatoAttivazioneFileUploadBytes(b, idCliente)
        End Function
        
        ''' <summary>
        ''' The client passes bytes in and returns bytes out untouched. Any encoding of the request
        ''' or the reply belongs to the caller and the server.
        ''' </summary>
        Public Function RichiestaAttivazione(ByVal b() As Byte) As Byte() Implements wcfWeldeVel.IWeldeVelServ.RichiestaAttivazione
            Return MyBase.Channel.RichiestaAttivazione(b)
        End Function
        
        ''' <summary>
        ''' The status structure is serialized by value, so the server receives a copy, and later
        ''' changes to the caller's variable are not sent.
        ''' </summary>
        Public Function SendLicenseFile(ByVal b() As Byte, ByVal stato As wcfWeldeVel.ServiceStatoAttivazione, ByVal ricFilePath As String, ByVal idCliente As Integer) As Boolean Implements wcfWeldeVel.IWeldeVelServ.SendLicenseFile
            Return MyBase.Channel.SendLicenseFile(b, stato, ricFilePath, idCliente)
        End Function
        
        ''' <summary>
        ''' The DataTable is serialized with its schema, so the columns arrive along with the rows.
        ''' </summary>
        Public Function GetElencoIntestazioniUsate(ByVal clienteID As Integer, ByVal articoloID As Integer) As System.Data.DataTable Implements wcfWeldeVel.IWeldeVelServ.GetElencoIntestazioniUsate
            Return MyBase.Channel.GetElencoIntestazioniUsate(clienteID, articoloID)
        End Function
        
        Public Function AddLimteSoftwareIntestazione(ByVal clienteID As Integer, ByVal articoloID As Integer, ByVal intestazione As String) As Integer Implements wcfWeldeVel.IWeldeVelServ.AddLimteSoftwareIntestazione
            Return MyBase.Channel.AddLimteSoftwareIntestazione(clienteID, articoloID, intestazione)
        End Function
        
        Public Function GetNumeroIntestazioni(ByVal clienteID As Integer, ByVal articoloID As Integer) As Integer Implements wcfWeldeVel.IWeldeVelServ.GetNumeroIntestazioni
            Return MyBase.Channel.GetNumeroIntestazioni(clienteID, articoloID)
        End Function
        
        ''' <summary>
        ''' This overload returns the version as an Integer, while UltimaVersioneCompletaSoftware
        ''' returns text for the same swId.
        ''' </summary>
        Public Function UltimaVersioneSoftware(ByVal swId As Integer) As Integer Implements wcfWeldeVel.IWeldeVelServ.UltimaVersioneSoftware
            Return MyBase.Channel.UltimaVersioneSoftware(swId)
        End Function
        
        Public Function GetUrlDownloadSoftware(ByVal swId As Integer) As String Implements wcfWeldeVel.IWeldeVelServ.GetUrlDownloadSoftware
            Return MyBase.Channel.GetUrlDownloadSoftware(swId)
        End Function
        
        Public Function UltimaVersioneCompletaSoftware(ByVal swId As Integer) As String Implements wcfWeldeVel.IWeldeVelServ.UltimaVersioneCompletaSoftware
            Return MyBase.Channel.UltimaVersioneCompletaSoftware(swId)
        End Function
        
        ''' <summary>
        ''' Returns the pair as a structure whose arrays were created by the serializer for this
        ''' reply.
        ''' </summary>
        Public Function GetKey() As wcfWeldeVel.ServiceKeyPair Implements wcfWeldeVel.IWeldeVelServ.GetKey
            Return MyBase.Channel.GetKey
        End Function
    End Class
End Namespace
