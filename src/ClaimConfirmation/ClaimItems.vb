' These classes form the XML data contract for a warranty claim confirmation. The serializer reads
' and writes their public properties through the getters and setters. SoltatoWMSWarrantyClaimItem
' holds arrays of labor, other-charge and part records, and EntpWAROrderEntryOrdersMergedClaim
' holds line-item and shipment arrays. Every value stays a string, so nothing is parsed, checked
' or computed here. Each setter stores its value and then raises PropertyChanged with the
' property's own name, so bound views refresh after any assignment, including the ones the
' serializer makes while deserializing.
Namespace ClaimConfirmation

    ''' <summary>
    ''' Holds one merged order-entry claim: a parts-received string followed by two arrays. The
    ''' Order arguments on its members make the serializer write the elements in the sequence 0, 1,
    ''' 2 and expect them in that sequence when reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Public Class EntpWAROrderEntryOrdersMergedClaim
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Kept as text exactly as exchanged, so any yes/no or count meaning has to be interpreted
        ''' by the caller.
        ''' </summary>
        Private partsReceivedField As String

        ''' <summary>
        ''' Starts as Nothing. It stays Nothing after deserialization when the wrapper element is
        ''' absent, so callers must check it before looping.
        ''' </summary>
        Private listOfEntpWAROrderEntryLineItemMergedClaimField() As EntpWAROrderEntryLineItemMergedClaim

        Private listOfEntpWAROrderEntryShipmentMergedClaimField() As EntpWAROrderEntryShipmentMergedClaim

        ''' <summary>
        ''' The serializer requires an Order value on every serialized member once any one member
        ''' has one, so a new property added here needs the next free number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PartsReceived() As String
            Get
                Return Me.partsReceivedField
            End Get
            Set
                Me.partsReceivedField = value
                ' Raised on every assignment, even when the new value equals the old one, so
                ' listeners can receive redundant notifications.
                Me.RaisePropertyChanged("PartsReceived")
            End Set
        End Property

        ''' <summary>
        ''' The wrapper element name is fixed by this string, hyphen included. Renaming the property
        ''' leaves the XML unchanged, but editing the string changes the element that is read and
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute("ListOfEntpWAROrderEntry-LineItemMergedClaim", Order:=1),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWAROrderEntryLineItemMergedClaim() As EntpWAROrderEntryLineItemMergedClaim()
            Get
                Return Me.listOfEntpWAROrderEntryLineItemMergedClaimField
            End Get
            Set
                ' Only assigning a whole new array raises the event; replacing or editing an
                ' element inside the existing array goes unnoticed by listeners.
                Me.listOfEntpWAROrderEntryLineItemMergedClaimField = value
                Me.RaisePropertyChanged("ListOfEntpWAROrderEntryLineItemMergedClaim")
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the line-item array: an explicit hyphenated wrapper name and null items
        ''' skipped rather than written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute("ListOfEntpWAROrderEntry-ShipmentMergedClaim", Order:=2),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWAROrderEntryShipmentMergedClaim() As EntpWAROrderEntryShipmentMergedClaim()
            Get
                Return Me.listOfEntpWAROrderEntryShipmentMergedClaimField
            End Get
            Set
                Me.listOfEntpWAROrderEntryShipmentMergedClaimField = value
                Me.RaisePropertyChanged("ListOfEntpWAROrderEntryShipmentMergedClaim")
            End Set
        End Property

        ''' <summary>
        ''' Handlers are held by this instance, so a subscriber stays reachable for as long as the
        ''' object it listens to.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed
            ' before it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' One part line on a claim item, with eight string elements in a fixed sequence from Order 0
    ''' to 7.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Public Class SoltatoWMSWarrantyClaimItemPart
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Monetary values are strings, so formatting, culture-specific decimal separators and
        ''' blanks pass through untouched, and any arithmetic needs explicit parsing by the caller.
        ''' </summary>
        Private amountApprovedField As String

        ''' <summary>
        ''' A string rather than a number, so an empty or non-numeric quantity survives a round trip
        ''' instead of failing deserialization.
        ''' </summary>
        Private quantityField As String

        Private partPriceField As String

        Private rMARequiredFlgField As String

        Private eNTPNetPriceCalcField As String

        Private eNTPPartDescriptionField As String

        Private partIdField As String

        Private partNameField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property AmountApproved() As String
            Get
                Return Me.amountApprovedField
            End Get
            Set
                Me.amountApprovedField = value
                Me.RaisePropertyChanged("AmountApproved")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
                Me.RaisePropertyChanged("Quantity")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PartPrice() As String
            Get
                Return Me.partPriceField
            End Get
            Set
                Me.partPriceField = value
                Me.RaisePropertyChanged("PartPrice")
            End Set
        End Property

        ''' <summary>
        ''' The flag is free text; the type does not restrict it to any particular set of values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property RMARequiredFlg() As String
            Get
                Return Me.rMARequiredFlgField
            End Get
            Set
                Me.rMARequiredFlgField = value
                Me.RaisePropertyChanged("RMARequiredFlg")
            End Set
        End Property

        ''' <summary>
        ''' Stored as received, with no relation enforced to PartPrice, Quantity or AmountApproved;
        ''' a mismatch between them is carried through as is.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ENTPNetPriceCalc() As String
            Get
                Return Me.eNTPNetPriceCalcField
            End Get
            Set
                Me.eNTPNetPriceCalcField = value
                Me.RaisePropertyChanged("ENTPNetPriceCalc")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property ENTPPartDescription() As String
            Get
                Return Me.eNTPPartDescriptionField
            End Get
            Set
                Me.eNTPPartDescriptionField = value
                Me.RaisePropertyChanged("ENTPPartDescription")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property PartId() As String
            Get
                Return Me.partIdField
            End Get
            Set
                Me.partIdField = value
                Me.RaisePropertyChanged("PartId")
            End Set
        End Property

        ''' <summary>
        ''' Last in the sequence, so a new element placed after it would take Order 8.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property PartName() As String
            Get
                Return Me.partNameField
            End Get
            Set
                Me.partNameField = value
                Me.RaisePropertyChanged("PartName")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' One miscellaneous charge on a claim item. The requested amount and the two approved amounts
    ''' are separate strings that are never compared or reconciled here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Public Class EntpWARClaimItemOtherCharges
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private eNTPChargeTypeField As String

        Private eNTPDescriptionField As String

        ''' <summary>
        ''' Requested amount, written before the approved amounts because of the Order numbers 2, 3
        ''' and 4.
        ''' </summary>
        Private eNTPReqAmountField As String

        Private eNTPAppAmountField As String

        Private eNTPRTWApprovedAmountField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ENTPChargeType() As String
            Get
                Return Me.eNTPChargeTypeField
            End Get
            Set
                Me.eNTPChargeTypeField = value
                Me.RaisePropertyChanged("ENTPChargeType")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ENTPDescription() As String
            Get
                Return Me.eNTPDescriptionField
            End Get
            Set
                Me.eNTPDescriptionField = value
                Me.RaisePropertyChanged("ENTPDescription")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ENTPReqAmount() As String
            Get
                Return Me.eNTPReqAmountField
            End Get
            Set
                Me.eNTPReqAmountField = value
                Me.RaisePropertyChanged("ENTPReqAmount")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ENTPAppAmount() As String
            Get
                Return Me.eNTPAppAmountField
            End Get
            Set
                Me.eNTPAppAmountField = value
                Me.RaisePropertyChanged("ENTPAppAmount")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ENTPRTWApprovedAmount() As String
            Get
                Return Me.eNTPRTWApprovedAmountField
            End Get
            Set
                Me.eNTPRTWApprovedAmountField = value
                Me.RaisePropertyChanged("ENTPRTWApprovedAmount")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' One labor operation on a claim item, identified by its code and description and carrying
    ''' requested and approved hour values as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Public Class EntpWARClaimItemLabor
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private eNTPApprovedLaborHrsField As String

        ''' <summary>
        ''' Kept as a string so codes with letters or leading zeros are preserved exactly.
        ''' </summary>
        Private eNTPSRTCodeField As String

        Private eNTPDescriptionField As String

        Private eNTPReqLaborHrsField As String

        Private eNTPRTWApprovedHrsField As String

        ''' <summary>
        ''' Approved, requested and DALVATIA-approved hours are independent strings. Nothing in this type
        ''' keeps approved hours at or below requested ones or keeps the two approved values equal.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ENTPApprovedLaborHrs() As String
            Get
                Return Me.eNTPApprovedLaborHrsField
            End Get
            Set
                Me.eNTPApprovedLaborHrsField = value
                Me.RaisePropertyChanged("ENTPApprovedLaborHrs")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ENTPSRTCode() As String
            Get
                Return Me.eNTPSRTCodeField
            End Get
            Set
                Me.eNTPSRTCodeField = value
                Me.RaisePropertyChanged("ENTPSRTCode")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ENTPDescription() As String
            Get
                Return Me.eNTPDescriptionField
            End Get
            Set
                Me.eNTPDescriptionField = value
                Me.RaisePropertyChanged("ENTPDescription")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ENTPReqLaborHrs() As String
            Get
                Return Me.eNTPReqLaborHrsField
            End Get
            Set
                Me.eNTPReqLaborHrsField = value
                Me.RaisePropertyChanged("ENTPReqLaborHrs")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ENTPRTWApprovedHrs() As String
            Get
                Return Me.eNTPRTWApprovedHrsField
            End Get
            Set
                Me.eNTPRTWApprovedHrsField = value
                Me.RaisePropertyChanged("ENTPRTWApprovedHrs")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Groups the three record kinds of one claim item. Each array is independent and may be
    ''' Nothing, empty or filled regardless of the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Public Class SoltatoWMSWarrantyClaimItem
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private listOfEntpWARClaimItemLaborField() As EntpWARClaimItemLabor

        Private listOfEntpWARClaimItemOtherChargesField() As EntpWARClaimItemOtherCharges

        Private listOfSoltatoWMSWarrantyClaimItemPartField() As SoltatoWMSWarrantyClaimItemPart

        ''' <summary>
        ''' With no element name given, the wrapper element takes the property name, so renaming
        ''' this property changes the XML it reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=0),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWARClaimItemLabor() As EntpWARClaimItemLabor()
            Get
                Return Me.listOfEntpWARClaimItemLaborField
            End Get
            Set
                Me.listOfEntpWARClaimItemLaborField = value
                Me.RaisePropertyChanged("ListOfEntpWARClaimItemLabor")
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Order:=1),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWARClaimItemOtherCharges() As EntpWARClaimItemOtherCharges()
            Get
                Return Me.listOfEntpWARClaimItemOtherChargesField
            End Get
            Set
                Me.listOfEntpWARClaimItemOtherChargesField = value
                Me.RaisePropertyChanged("ListOfEntpWARClaimItemOtherCharges")
            End Set
        End Property

        ''' <summary>
        ''' Parts come last in the sequence, after labor and other charges, matching Order 2.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=2),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfSoltatoWMSWarrantyClaimItemPart() As SoltatoWMSWarrantyClaimItemPart()
            Get
                Return Me.listOfSoltatoWMSWarrantyClaimItemPartField
            End Get
            Set
                Me.listOfSoltatoWMSWarrantyClaimItemPartField = value
                Me.RaisePropertyChanged("ListOfSoltatoWMSWarrantyClaimItemPart")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' The payment record of a confirmed claim, holding a check number and a payment type in that
    ''' element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Public Class SoltatoClaimPayment
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' A string, so leading zeros and non-digit characters in the number are kept unchanged.
        ''' </summary>
        Private checkNumField As String

        Private paymentTypeField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CheckNum() As String
            Get
                Return Me.checkNumField
            End Get
            Set
                Me.checkNumField = value
                Me.RaisePropertyChanged("CheckNum")
            End Set
        End Property

        ''' <summary>
        ''' Free text; the type does not tie the presence of CheckNum to any particular payment
        ''' type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PaymentType() As String
            Get
                Return Me.paymentTypeField
            End Get
            Set
                Me.paymentTypeField = value
                Me.RaisePropertyChanged("PaymentType")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so that derived classes can raise the notification for properties they add,
        ''' using the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
