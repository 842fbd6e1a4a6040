' Defines the KundenNotifizierung message and ServiceSMSClient, a WCF client that sends it to a
' remote SMS and email service. The caller fills in addresses, numbers, text and the SendEmail or
' SendSMS flags. Send serializes the message under the data-contract namespace and returns the
' reply as a separate instance, whose SendEmailOK and SendSMSOK report the outcome. Each property
' setter raises PropertyChanged only when its value changes. Every operation forwards to the
' ClientBase channel, so the endpoint must be settled through a constructor or the Endpoint
' property before the first call.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace ServiceSMS
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="KundenNotifizierung", [Namespace]:="http://schemas.datacontract.org/2004/07/IntraSell_Net_WebExt"),  _
     System.SerializableAttribute()>  _
    Partial Public Class KundenNotifizierung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Through IExtensibleDataObject, the data-contract serializer keeps any members the
        ''' contract does not know in this field, so they survive a read and re-send. NonSerialized
        ''' keeps it out of the binary serializer enabled by the Serializable attribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary-serialized payloads that lack this field still deserialize.
        ''' The wire name used by WCF comes from the DataMember on the matching property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebugTextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailAdresseAbsenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailAdresseEmpfaengerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailBetreffField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobileNummerAbsenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobileNummerEmpfaengerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NachrichtField As String
        
        ''' <summary>
        ''' All four Boolean flags start False on a new instance, so nothing is requested until a
        ''' caller sets SendEmail or SendSMS.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendEmailField As Boolean
        
        ''' <summary>
        ''' This flag is meaningful on the instance that Send returns; ErrorMailer reads it from
        ''' that reply, not from the object it sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendEmailOKField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendSMSField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendSMSOKField As Boolean
        
        ''' <summary>
        ''' Browsable(false) hides the extension data from property grids and designers.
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
        ''' With no Name given, the wire element takes the property name. With no Order given, the
        ''' data-contract serializer writes members in alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DebugText() As String
            Get
                Return Me.DebugTextField
            End Get
            Set
                ' ReferenceEquals compares identity, not text. A different string instance with
                ' equal content still counts as a change and raises the event, while assigning the
                ' same instance again does not.
                If (Object.ReferenceEquals(Me.DebugTextField, value) <> true) Then
                    Me.DebugTextField = value
                    Me.RaisePropertyChanged("DebugText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailAdresseAbsender() As String
            Get
                Return Me.EmailAdresseAbsenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailAdresseAbsenderField, value) <> true) Then
                    Me.EmailAdresseAbsenderField = value
                    Me.RaisePropertyChanged("EmailAdresseAbsender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailAdresseEmpfaenger() As String
            Get
                Return Me.EmailAdresseEmpfaengerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailAdresseEmpfaengerField, value) <> true) Then
                    Me.EmailAdresseEmpfaengerField = value
                    Me.RaisePropertyChanged("EmailAdresseEmpfaenger")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailBetreff() As String
            Get
                Return Me.EmailBetreffField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailBetreffField, value) <> true) Then
                    Me.EmailBetreffField = value
                    Me.RaisePropertyChanged("EmailBetreff")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MobileNummerAbsender() As String
            Get
                Return Me.MobileNummerAbsenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MobileNummerAbsenderField, value) <> true) Then
                    Me.MobileNummerAbsenderField = value
                    Me.RaisePropertyChanged("MobileNummerAbsender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MobileNummerEmpfaenger() As String
            Get
                Return Me.MobileNummerEmpfaengerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MobileNummerEmpfaengerField, value) <> true) Then
                    Me.MobileNummerEmpfaengerField = value
                    Me.RaisePropertyChanged("MobileNummerEmpfaenger")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Nachricht() As String
            Get
                Return Me.NachrichtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NachrichtField, value) <> true) Then
                    Me.NachrichtField = value
                    Me.RaisePropertyChanged("Nachricht")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendEmail() As Boolean
            Get
                Return Me.SendEmailField
            End Get
            Set
                ' The Boolean setters compare by value through Equals, unlike the reference check
                ' in the string setters.
                If (Me.SendEmailField.Equals(value) <> true) Then
                    Me.SendEmailField = value
                    Me.RaisePropertyChanged("SendEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendEmailOK() As Boolean
            Get
                Return Me.SendEmailOKField
            End Get
            Set
                If (Me.SendEmailOKField.Equals(value) <> true) Then
                    Me.SendEmailOKField = value
                    Me.RaisePropertyChanged("SendEmailOK")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendSMS() As Boolean
            Get
                Return Me.SendSMSField
            End Get
            Set
                If (Me.SendSMSField.Equals(value) <> true) Then
                    Me.SendSMSField = value
                    Me.RaisePropertyChanged("SendSMS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendSMSOK() As Boolean
            Get
                Return Me.SendSMSOKField
            End Get
            Set
                If (Me.SendSMSOKField.Equals(value) <> true) Then
                    Me.SendSMSOKField = value
                    Me.RaisePropertyChanged("SendSMSOK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work without
        ''' subscribers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter calls this only after storing the new value, so handlers that read the
        ''' property see the updated value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class ServiceSMSClient
        Inherits System.ServiceModel.ClientBase(Of TConnectSync.ServiceSMS.IServiceSMS)
        Implements TConnectSync.ServiceSMS.IServiceSMS
        
        ''' <summary>
        ''' Uses the client endpoint configured for the IServiceSMS contract in the application
        ''' config. ErrorMailer creates the client this way and then swaps only the address.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration when several exist for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address string overrides the one in the named endpoint, while the binding still
        ''' comes from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all, because both binding and address are supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The first access to Channel opens the client automatically, and the call blocks until
        ''' the reply arrives or the binding's timeout expires.
        ''' </summary>
        Public Function GetData(ByVal value As Integer) As String Implements TConnectSync.ServiceSMS.IServiceSMS.GetData
            Return MyBase.Channel.GetData(value)
        End Function
        
        ''' <summary>
        ''' Returns without blocking; transport or service faults surface when the task is awaited.
        ''' </summary>
        Public Function GetDataAsync(ByVal value As Integer) As System.Threading.Tasks.Task(Of String) Implements TConnectSync.ServiceSMS.IServiceSMS.GetDataAsync
            Return MyBase.Channel.GetDataAsync(value)
        End Function
        
        ''' <summary>
        ''' Returns the service's reply as a new object, and the argument is not updated, so callers
        ''' must read the results from the returned instance.
        ''' </summary>
        Public Function Send(ByVal kundenNoti As TConnectSync.ServiceSMS.KundenNotifizierung) As TConnectSync.ServiceSMS.KundenNotifizierung Implements TConnectSync.ServiceSMS.IServiceSMS.Send
            Return MyBase.Channel.Send(kundenNoti)
        End Function
        
        ''' <summary>
        ''' Task-based form of Send; the reply object is available only once the task completes.
        ''' </summary>
        Public Function SendAsync(ByVal kundenNoti As TConnectSync.ServiceSMS.KundenNotifizierung) As System.Threading.Tasks.Task(Of TConnectSync.ServiceSMS.KundenNotifizierung) Implements TConnectSync.ServiceSMS.IServiceSMS.SendAsync
            Return MyBase.Channel.SendAsync(kundenNoti)
        End Function
    End Class
End Namespace
