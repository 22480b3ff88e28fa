' Declares the client-side contract for a remote activation and licensing service, together with
' two enums that travel as data contracts. Each operation's Action and ReplyAction strings
' identify its SOAP request and reply. WCF matches messages by these strings, so they must stay
' identical to the server's. The enums are serialized by member name under the given data-contract
' name and namespace, so those names form part of the wire format as well.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace wcfWeldeVel
    
    ''' <summary>
    ''' ConfigurationName links this contract to the client endpoint entry in configuration that
    ''' names it; changing one without the other leaves the endpoint unresolved.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="wcfWeldeVel.IWeldeVelServ")>  _
    Public Interface IWeldeVelServ
        
        ''' <summary>
        ''' Requests are routed by the Action string, not by the .NET method name. Renaming the
        ''' method alone keeps it working, but editing the attribute breaks the match with the
        ''' server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/CheckConnection", ReplyAction:="http://tempuri.org/IWeldeVelServ/CheckConnectionResponse")>  _
        Function CheckConnection() As Boolean
        
        ''' <summary>
        ''' The accented character is part of both action strings and of the method name, so any
        ''' change in encoding or spelling breaks routing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/ControlloIdentità", ReplyAction:="http://tempuri.org/IWeldeVelServ/ControlloIdentitàResponse")>  _
        Function ControlloIdentità(ByVal username As String, ByVal password As String) As Integer
        
        ''' <summary>
        ''' Sends a byte array and receives an array of activation-state records, whose layout is
        ''' fixed by their own data contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/GetStatoAttivazione", ReplyAction:="http://tempuri.org/IWeldeVelServ/GetStatoAttivazioneResponse")>  _
        Function GetStatoAttivazione(ByVal b() As Byte) As ServiceStatoAttivazione()
        
        ''' <summary>
        ''' Takes the same byte input as GetStatoAttivazione, plus a client id.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/StatoAttivazioneFileUploadBytes", ReplyAction:="http://tempuri.org/IWeldeVelServ/StatoAttivazioneFileUploadBytesResponse")>  _
        Function StatoAttivazioneFileUploadBytes(ByVal b() As Byte, ByVal idCliente As Integer) As ServiceStatoAttivazione()
        
        ''' <summary>
        ''' Both the request and the response are opaque byte arrays; this contract imposes no
        ''' structure on them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/RichiestaAttivazione", ReplyAction:="http://tempuri.org/IWeldeVelServ/RichiestaAttivazioneResponse")>  _
        Function RichiestaAttivazione(ByVal b() As Byte) As Byte()
        
        ''' <summary>
        ''' Sends bytes with an activation state, a file path string and a client id, and gets a
        ''' success flag back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/SendLicenseFile", ReplyAction:="http://tempuri.org/IWeldeVelServ/SendLicenseFileResponse")>  _
        Function SendLicenseFile(ByVal b() As Byte, ByVal stato As ServiceStatoAttivazione, ByVal ricFilePath As String, ByVal idCliente As Integer) As Boolean
        
        ''' <summary>
        ''' Returns a DataTable, whose columns are described by the table's own serialized schema
        ''' rather than by this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/GetElencoIntestazioniUsate", ReplyAction:="http://tempuri.org/IWeldeVelServ/GetElencoIntestazioniUsateResponse")>  _
        Function GetElencoIntestazioniUsate(ByVal clienteID As Integer, ByVal articoloID As Integer) As System.Data.DataTable
        
        ''' <summary>
        ''' The operation name is spelled exactly as it appears in the action strings, and must stay
        ''' that way to match the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/AddLimteSoftwareIntestazione", ReplyAction:="http://tempuri.org/IWeldeVelServ/AddLimteSoftwareIntestazioneResponse")>  _
        Function AddLimteSoftwareIntestazione(ByVal clienteID As Integer, ByVal articoloID As Integer, ByVal intestazione As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/GetNumeroIntestazioni", ReplyAction:="http://tempuri.org/IWeldeVelServ/GetNumeroIntestazioniResponse")>  _
        Function GetNumeroIntestazioni(ByVal clienteID As Integer, ByVal articoloID As Integer) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/UltimaVersioneSoftware", ReplyAction:="http://tempuri.org/IWeldeVelServ/UltimaVersioneSoftwareResponse")>  _
        Function UltimaVersioneSoftware(ByVal swId As Integer) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/GetUrlDownloadSoftware", ReplyAction:="http://tempuri.org/IWeldeVelServ/GetUrlDownloadSoftwareResponse")>  _
        Function GetUrlDownloadSoftware(ByVal swId As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/UltimaVersioneCompletaSoftware", ReplyAction:="http://tempuri.org/IWeldeVelServ/UltimaVersioneCompletaSoftwareResponse")>  _
        Function UltimaVersioneCompletaSoftware(ByVal swId As Integer) As String
        
        ''' <summary>
        ''' Takes no arguments and returns a key-pair data contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWeldeVelServ/GetKey", ReplyAction:="http://tempuri.org/IWeldeVelServ/GetKeyResponse")>  _
        Function GetKey() As ServiceKeyPair
    End Interface
    
    ''' <summary>
    ''' Members carry EnumMember without an explicit Value, so each is sent as its name. Renaming a
    ''' member breaks compatibility even if its number stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Service.RisultatoAttivazione", [Namespace]:="http://schemas.datacontract.org/2004/07/DTWcfService")>  _
    Public Enum ServiceRisultatoAttivazione
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SoftwareAttivabile = 0
        
        ''' <summary>
        ''' Names containing an accented character are sent literally and must match the server's
        ''' spelling.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        IdentitàSconosciuta = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        IdentitàNonValida = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SoftwareNonAttivabile = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        HardwareBloccato = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MaxAttivazioniRaggiunte = 5
    End Enum
    
    ''' <summary>
    ''' Two-valued enum that travels as its member name, Software or Hardware, under the
    ''' data-contract name given here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Service.TipoAttivazione", [Namespace]:="http://schemas.datacontract.org/2004/07/DTWcfService")>  _
    Public Enum ServiceTipoAttivazione
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Software = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Hardware = 1
    End Enum
End Namespace
