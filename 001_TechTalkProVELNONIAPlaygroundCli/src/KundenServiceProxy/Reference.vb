Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace KundenServiceProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Kunde", [Namespace]:="http://schemas.datacontract.org/2004/07/TechTalk.Pro.VELNONIA.Playground.Business"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Kunde
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds contract members this class does not know, so they survive a round trip. It is
        ''' left out of binary serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets older serialized data that lacks this field still deserialize.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KundenNrField As Integer
        
        ''' <summary>
        ''' Like KundenNrField, Nachname may be missing from older serialized data, and this field
        ''' then stays null instead of making deserialization fail.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NachnameField As String
        
        ''' <summary>
        ''' Vorname gets the same optional handling and stays null when the data carries no value
        ''' for it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VornameField As String
        
        ''' <summary>
        ''' The data contract serializer stores members it does not recognise here when reading, and
        ''' writes them back out when serializing, so replacing or clearing this value drops those
        ''' members from any later message built from this object.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the wire element is named after the property, so renaming KundenNr
        ''' changes the contract and the data no longer matches the service's Kunde type in the
        ''' namespace declared on the class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property KundenNr() As Integer
            Get
                Return Me.KundenNrField
            End Get
            Set(ByVal value As Integer)
                ' The event is raised only when the number actually changes.
                If (Me.KundenNrField.Equals(value) <> True) Then
                    ' The field is stored before the event is raised, so handlers that read
                    ' KundenNr see the new value. Setting 5 when the field already holds 5 does
                    ' nothing; setting 7 stores 7 and then raises "KundenNr".
                    Me.KundenNrField = value
                    ' The string must match the property name exactly, or listeners that match
                    ' changes by name will not notice this one.
                    Me.RaisePropertyChanged("KundenNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The same naming rule applies here: the wire element is "Nachname", and renaming the
        ''' property changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Nachname() As String
            Get
                Return Me.NachnameField
            End Get
            Set(ByVal value As String)
                ' This is a reference comparison, so an equal string held in a different instance
                ' still counts as a change.
                If (Object.ReferenceEquals(Me.NachnameField, value) <> True) Then
                    Me.NachnameField = value
                    Me.RaisePropertyChanged("Nachname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Vorname() As String
            Get
                Return Me.VornameField
            End Get
            Set(ByVal value As String)
                ' This also compares references. Assigning Nothing when the field is already
                ' Nothing raises no event, but assigning a separate string with the same text does
                ' raise one.
                If (Object.ReferenceEquals(Me.VornameField, value) <> True) Then
                    Me.VornameField = value
                    Me.RaisePropertyChanged("Vorname")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raising with no subscribers does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is always this instance, and the arguments carry only the property's
            ' name, so a handler has to read the new value back from the property itself.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Endpoint entries in the client configuration refer to the contract by this
    ''' ConfigurationName, so the constructors that look up configuration depend on the two
    ''' matching.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="KundenServiceProxy.IKundenService")>  _
    Public Interface IKundenService
        
        ''' <summary>
        ''' No Action is set, so the default action is built from the contract and operation names,
        ''' and renaming this method changes the message the service has to accept.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute()>  _
        Function GetKundeByKundenNr(ByVal KundenNr As Integer) As TechTalk.Pro.VELNONIA.Playground.ClientFacade.KundenServiceProxy.Kunde
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Partial Public Class KundenServiceClient
        Inherits System.ServiceModel.ClientBase(Of TechTalk.Pro.VELNONIA.Playground.ClientFacade.KundenServiceProxy.IKundenService)
        Implements TechTalk.Pro.VELNONIA.Playground.ClientFacade.KundenServiceProxy.IKundenService
        
        ''' <summary>
        ''' Takes the binding and address from the application's configuration for the
        ''' IKundenService contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            ' This picks one named endpoint element from configuration, which is needed when more
            ' than one endpoint is configured for the contract.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The named endpoint supplies the binding, and the address string given here replaces
            ' the address held in configuration.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' The binding and address are both supplied in code, so no endpoint configuration is
            ' read for this client.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each call returns a new Kunde built from the reply, and any members the service sent
        ''' that this class does not define are kept in its ExtensionData.
        ''' </summary>
        Public Function GetKundeByKundenNr(ByVal KundenNr As Integer) As TechTalk.Pro.VELNONIA.Playground.ClientFacade.KundenServiceProxy.Kunde Implements TechTalk.Pro.VELNONIA.Playground.ClientFacade.KundenServiceProxy.IKundenService.GetKundeByKundenNr
            ' Every call goes through the ClientBase channel. Errors from the remote service
            ' surface here as exceptions.
            Return MyBase.Channel.GetKundeByKundenNr(KundenNr)
        End Function
    End Class
End Namespace
