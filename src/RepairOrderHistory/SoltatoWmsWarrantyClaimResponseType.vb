Imports System.Xml.Serialization

Namespace RepairOrderHistory
''' <summary>
''' Serializable data holder for one part entry; XmlSerializer maps each public property to a child
''' element in the namespace set by XmlType. Every setter stores the value first and then raises
''' PropertyChanged, so a bound listener reading the property from its handler sees the new value.
''' </summary>
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.zalvozo")>  _
Public Class EntpWarWarrantyClaimPartClone
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' All three fields are plain strings and start as Nothing; the serializer leaves out an
    ''' element whose field is Nothing and writes no element at all for a Nothing-valued string.
    ''' </summary>
    Private partNameField As String
    
    Private entpPartDescriptionField As String
    
    ''' <summary>
    ''' Quantity is kept as text, so no numeric parsing happens here: a value such as "2.0"
    ''' round-trips exactly as received, and malformed numbers are not rejected at this level.
    ''' </summary>
    Private quantityField As String
    
    ''' <summary>
    ''' The Order values 0, 1 and 2 fix the element sequence PartName, EntpPartDescription,
    ''' Quantity; XmlSerializer requires that once one member sets Order, every serialized member of
    ''' the type sets it too.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PartName() As String
        Get
            Return Me.partNameField
        End Get
        Set
            Me.partNameField = value
            ' The event fires on every assignment, including one that stores the same value again,
            ' because the setter never compares old and new values.
            Me.RaisePropertyChanged("PartName")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property EntpPartDescription() As String
        Get
            Return Me.entpPartDescriptionField
        End Get
        Set
            Me.entpPartDescriptionField = value
            Me.RaisePropertyChanged("EntpPartDescription")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set
            Me.quantityField = value
            Me.RaisePropertyChanged("Quantity")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Shared by all three setters. PropertyChangedEvent is the hidden backing delegate that Visual
    ''' Basic creates for the PropertyChanged event. Copying it into a local before the Nothing test
    ''' means a handler removed by another thread between the test and the call cannot cause a null
    ''' invocation.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' Response record that XmlSerializer fills from or writes to XML: seventeen string elements
''' followed by two collections of parts, in the sequence fixed by the Order values 0 through 18.
''' </summary>
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.zalvozo")>  _
Public Class SoltatoWmsWarrantyClaimResponseType
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private claimNumberField As String
    
    Private claimIdField As String
    
    Private vINField As String
    
    ''' <summary>
    ''' Dates are held as strings, so the serializer applies no xs:date formatting or parsing; any
    ''' date text is kept verbatim and callers must parse it themselves.
    ''' </summary>
    Private claimStartDateField As String
    
    Private failureDateField As String
    
    Private claimantClaimNumField As String
    
    ''' <summary>
    ''' FailedMileage and UOM are both text; nothing here converts or checks units, so pairing the
    ''' two values is left to whoever reads them.
    ''' </summary>
    Private failedMileageField As String
    
    Private uOMField As String
    
    Private eNTPClaimTypeField As String
    
    Private eNTPClaimSubTypeField As String
    
    Private eNTPClaimSourceField As String
    
    Private claimStatusField As String
    
    Private paymenttoCustomerField As String
    
    Private modelClutchInstallationField As String
    
    Private repairOrderField As String
    
    Private serialClutchBuildDateCodeField As String
    
    Private serviceProviderField As String
    
    ''' <summary>
    ''' Both arrays are Nothing until assigned or deserialized; callers must test for Nothing before
    ''' using Length or For Each.
    ''' </summary>
    Private listOfEntpWarWarrantyClaimPartCloneField() As EntpWarWarrantyClaimPartClone
    
    Private soltatoWmsWarrantyClaimPartField() As SoltatoWmsWarrantyClaimPart
    
    ''' <summary>
    ''' As with the part class, every property carries an Order, and reordering these numbers
    ''' changes the element sequence of the produced XML and what the deserializer accepts.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property ClaimNumber() As String
        Get
            Return Me.claimNumberField
        End Get
        Set
            Me.claimNumberField = value
            Me.RaisePropertyChanged("ClaimNumber")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ClaimId() As String
        Get
            Return Me.claimIdField
        End Get
        Set
            Me.claimIdField = value
            Me.RaisePropertyChanged("ClaimId")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property VIN() As String
        Get
            Return Me.vINField
        End Get
        Set
            Me.vINField = value
            Me.RaisePropertyChanged("VIN")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property ClaimStartDate() As String
        Get
            Return Me.claimStartDateField
        End Get
        Set
            Me.claimStartDateField = value
            Me.RaisePropertyChanged("ClaimStartDate")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property FailureDate() As String
        Get
            Return Me.failureDateField
        End Get
        Set
            Me.failureDateField = value
            Me.RaisePropertyChanged("FailureDate")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property ClaimantClaimNum() As String
        Get
            Return Me.claimantClaimNumField
        End Get
        Set
            Me.claimantClaimNumField = value
            Me.RaisePropertyChanged("ClaimantClaimNum")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property FailedMileage() As String
        Get
            Return Me.failedMileageField
        End Get
        Set
            Me.failedMileageField = value
            Me.RaisePropertyChanged("FailedMileage")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property UOM() As String
        Get
            Return Me.uOMField
        End Get
        Set
            Me.uOMField = value
            Me.RaisePropertyChanged("UOM")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property ENTPClaimType() As String
        Get
            Return Me.eNTPClaimTypeField
        End Get
        Set
            Me.eNTPClaimTypeField = value
            Me.RaisePropertyChanged("ENTPClaimType")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property ENTPClaimSubType() As String
        Get
            Return Me.eNTPClaimSubTypeField
        End Get
        Set
            Me.eNTPClaimSubTypeField = value
            Me.RaisePropertyChanged("ENTPClaimSubType")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property ENTPClaimSource() As String
        Get
            Return Me.eNTPClaimSourceField
        End Get
        Set
            Me.eNTPClaimSourceField = value
            Me.RaisePropertyChanged("ENTPClaimSource")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property ClaimStatus() As String
        Get
            Return Me.claimStatusField
        End Get
        Set
            Me.claimStatusField = value
            Me.RaisePropertyChanged("ClaimStatus")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property PaymenttoCustomer() As String
        Get
            Return Me.paymenttoCustomerField
        End Get
        Set
            Me.paymenttoCustomerField = value
            Me.RaisePropertyChanged("PaymenttoCustomer")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property ModelClutchInstallation() As String
        Get
            Return Me.modelClutchInstallationField
        End Get
        Set
            Me.modelClutchInstallationField = value
            Me.RaisePropertyChanged("ModelClutchInstallation")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property RepairOrder() As String
        Get
            Return Me.repairOrderField
        End Get
        Set
            Me.repairOrderField = value
            Me.RaisePropertyChanged("RepairOrder")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
    Public Property SerialClutchBuildDateCode() As String
        Get
            Return Me.serialClutchBuildDateCodeField
        End Get
        Set
            Me.serialClutchBuildDateCodeField = value
            Me.RaisePropertyChanged("SerialClutchBuildDateCode")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
    Public Property ServiceProvider() As String
        Get
            Return Me.serviceProviderField
        End Get
        Set
            Me.serviceProviderField = value
            Me.RaisePropertyChanged("ServiceProvider")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArray wraps the items in one container element named after the property, and XmlArrayItem
    ''' names each child after its type. For example, two parts give
    ''' ListOfEntpWarWarrantyClaimPartClone holding two EntpWarWarrantyClaimPartClone elements.
    ''' IsNullable:=false means a Nothing entry is not written as an xsi:nil element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=17),  _
     System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property ListOfEntpWarWarrantyClaimPartClone() As EntpWarWarrantyClaimPartClone()
        Get
            Return Me.listOfEntpWarWarrantyClaimPartCloneField
        End Get
        Set
            ' Only replacing the whole array raises PropertyChanged; changing an element in place,
            ' such as arr(0) = x, bypasses this setter and notifies no one.
            Me.listOfEntpWarWarrantyClaimPartCloneField = value
            Me.RaisePropertyChanged("ListOfEntpWarWarrantyClaimPartClone")
        End Set
    End Property
    
    ''' <summary>
    ''' A plain XmlElement on an array gives no wrapper: each item becomes its own repeated
    ''' SoltatoWmsWarrantyClaimPart element directly inside the response, after the wrapped list, so
    ''' three items produce three sibling elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("SoltatoWmsWarrantyClaimPart", Order:=18)>  _
    Public Property SoltatoWmsWarrantyClaimPart() As SoltatoWmsWarrantyClaimPart()
        Get
            Return Me.soltatoWmsWarrantyClaimPartField
        End Get
        Set
            Me.soltatoWmsWarrantyClaimPartField = value
            Me.RaisePropertyChanged("SoltatoWmsWarrantyClaimPart")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Same snapshot-then-invoke pattern as the part class; each class declares its own copy
    ''' because the event and its backing field are per type, and the method is Protected so derived
    ''' classes can raise notifications for their own members.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

End Namespace
