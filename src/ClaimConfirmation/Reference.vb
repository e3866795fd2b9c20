' Defines plain data classes that XmlSerializer reads and writes as XML elements in one shared XML
' namespace. Every value is kept as text, and every property setter stores the value and then
' calls the class's own RaisePropertyChanged, which notifies any PropertyChanged subscribers.
' EntpWARPartsShipment holds an array of EntpWARPartsShipmentLineItem. EntpWAROrderEntryOrders
' holds arrays of EntpWAROrderEntryShipment and EntpWAROrderEntryLineItem. The two MergedClaim
' classes have the same fields as the shipment and line item classes but different XML type names.
' The other classes hold only strings.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace ClaimConfirmation
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class ClaimConfirmationRequest
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The three strings are written to XML exactly as set, with no trimming or validation. A
        ''' field left as Nothing produces no element on output, and it stays Nothing after reading
        ''' if its element is absent.
        ''' </summary>
        Private repairOrderNumberField As String
        
        Private oEMDealerCodeField As String
        
        Private claimNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RepairOrderNumber() As String
            Get
                Return Me.repairOrderNumberField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads
                ' RepairOrderNumber inside the callback already sees the new value.
                Me.repairOrderNumberField = value
                Me.RaisePropertyChanged("RepairOrderNumber")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property OEMDealerCode() As String
            Get
                Return Me.oEMDealerCodeField
            End Get
            Set
                Me.oEMDealerCodeField = value
                ' The literal passed here must match the property name exactly, because
                ' subscribers look up the changed property by this string. Renaming the property
                ' without updating the literal would silently break those subscribers.
                Me.RaisePropertyChanged("OEMDealerCode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ClaimNumber() As String
            Get
                Return Me.claimNumberField
            End Get
            Set
                Me.claimNumberField = value
                Me.RaisePropertyChanged("ClaimNumber")
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden delegate field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied into a local before testing it. If a handler is removed on
            ' another thread between the test and the call, the local copy is still invoked and no
            ' NullReferenceException occurs.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and the change passes with no
            ' notification.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is always Me. The arguments carry only the property name, not the old
                ' or new value, so a handler must read the property again to learn the new value.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class EntpWARPartsShipmentLineItem
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All three values are strings, QuantityRequested included. For example, a quantity of "2"
        ''' is written as the text 2, and text such as "two" is accepted just the same, because
        ''' nothing here converts or checks it.
        ''' </summary>
        Private partNumberField As String
        
        Private partDescriptionField As String
        
        Private quantityRequestedField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PartNumber() As String
            Get
                Return Me.partNumberField
            End Get
            Set
                Me.partNumberField = value
                ' There is no comparison with the old value. Assigning the same part number twice
                ' raises PropertyChanged twice.
                Me.RaisePropertyChanged("PartNumber")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PartDescription() As String
            Get
                Return Me.partDescriptionField
            End Get
            Set
                Me.partDescriptionField = value
                Me.RaisePropertyChanged("PartDescription")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property QuantityRequested() As String
            Get
                Return Me.quantityRequestedField
            End Get
            Set
                ' The quantity is kept verbatim. Any numeric conversion falls to whoever reads
                ' QuantityRequested.
                Me.quantityRequestedField = value
                Me.RaisePropertyChanged("QuantityRequested")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each class repeats this helper because every class inherits directly from Object and
            ' shares no base type that could supply it.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class EntpWARPartsShipment
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' An array field set to Nothing omits the wrapper element entirely, while an empty array
        ''' writes an empty wrapper element. After reading, the two cases therefore come back as
        ''' Nothing and as an empty array.
        ''' </summary>
        Private listOfEntpWARPartsShipmentLineItemField() As EntpWARPartsShipmentLineItem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=0),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWARPartsShipmentLineItem() As EntpWARPartsShipmentLineItem()
            Get
                ' The getter hands out the stored array itself. Replacing an element in place, as
                ' in ListOfEntpWARPartsShipmentLineItem(0) = x, changes the object but raises no
                ' PropertyChanged.
                Return Me.listOfEntpWARPartsShipmentLineItemField
            End Get
            Set
                ' Only assigning a whole new array, or Nothing, counts as a change and raises the
                ' event. Null entries inside the array are skipped on output because the item
                ' attribute sets IsNullable to False.
                Me.listOfEntpWARPartsShipmentLineItemField = value
                Me.RaisePropertyChanged("ListOfEntpWARPartsShipmentLineItem")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class SoltaToWMSWarrantyClaimNote
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The note's category, text, private flag and update time are all plain strings, written
        ''' in the order 0 to 3 given on the properties.
        ''' </summary>
        Private eNTPNoteCategoryField As String
        
        Private noteField As String
        
        Private privateField As String
        
        Private updatedField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ENTPNoteCategory() As String
            Get
                Return Me.eNTPNoteCategoryField
            End Get
            Set
                Me.eNTPNoteCategoryField = value
                Me.RaisePropertyChanged("ENTPNoteCategory")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
                Me.RaisePropertyChanged("Note")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property [Private]() As String
            Get
                Return Me.privateField
            End Get
            Set
                ' Private is a VB keyword, so the property is declared with brackets. Its name in
                ' the event and in the XML element is the bare word Private.
                Me.privateField = value
                ' The bracket-free string is required here, because subscribers compare it with
                ' the property's runtime name, which has no brackets.
                Me.RaisePropertyChanged("Private")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Updated() As String
            Get
                Return Me.updatedField
            End Get
            Set
                ' Updated is not parsed as a date. Whatever text arrives in the element is stored
                ' and later written back unchanged.
                Me.updatedField = value
                Me.RaisePropertyChanged("Updated")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EntpWAROrderEntry-LineItem", [Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class EntpWAROrderEntryLineItem
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The XML type name contains a hyphen, which a VB identifier cannot, so the class name and
        ''' the XML name differ. XML lookups use the hyphenated name given in the type attribute.
        ''' </summary>
        Private rMAPartIdField As String
        
        Private inspectedDateField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RMAPartId() As String
            Get
                Return Me.rMAPartIdField
            End Get
            Set
                Me.rMAPartIdField = value
                Me.RaisePropertyChanged("RMAPartId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property InspectedDate() As String
            Get
                Return Me.inspectedDateField
            End Get
            Set
                Me.inspectedDateField = value
                Me.RaisePropertyChanged("InspectedDate")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EntpWAROrderEntry-Shipment", [Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class EntpWAROrderEntryShipment
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A shipment carries only its date, as raw text.
        ''' </summary>
        Private shipmentDateField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ShipmentDate() As String
            Get
                Return Me.shipmentDateField
            End Get
            Set
                Me.shipmentDateField = value
                Me.RaisePropertyChanged("ShipmentDate")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class EntpWAROrderEntryOrders
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' PartsReceived is written first, followed by the shipment list and then the line item
        ''' list, matching the Order values 0, 1 and 2.
        ''' </summary>
        Private partsReceivedField As String
        
        Private listOfEntpWAROrderEntryShipmentField() As EntpWAROrderEntryShipment
        
        Private listOfEntpWAROrderEntryLineItemField() As EntpWAROrderEntryLineItem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PartsReceived() As String
            Get
                Return Me.partsReceivedField
            End Get
            Set
                Me.partsReceivedField = value
                Me.RaisePropertyChanged("PartsReceived")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute("ListOfEntpWAROrderEntry-Shipment", Order:=1),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWAROrderEntryShipment() As EntpWAROrderEntryShipment()
            Get
                ' The wrapper element name is given explicitly because the hyphenated XML name
                ' cannot be derived from the VB property name.
                Return Me.listOfEntpWAROrderEntryShipmentField
            End Get
            Set
                ' As with the other array properties, only replacing the whole array raises the
                ' event. Null entries are left out of the output.
                Me.listOfEntpWAROrderEntryShipmentField = value
                Me.RaisePropertyChanged("ListOfEntpWAROrderEntryShipment")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute("ListOfEntpWAROrderEntry-LineItem", Order:=2),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWAROrderEntryLineItem() As EntpWAROrderEntryLineItem()
            Get
                ' The same stored array is returned, so changes made to it in place are visible to
                ' every holder of the reference.
                Return Me.listOfEntpWAROrderEntryLineItemField
            End Get
            Set
                ' Setting Nothing removes the line item wrapper from the output.
                Me.listOfEntpWAROrderEntryLineItemField = value
                Me.RaisePropertyChanged("ListOfEntpWAROrderEntryLineItem")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EntpWAROrderEntry-ShipmentMergedClaim", [Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class EntpWAROrderEntryShipmentMergedClaim
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class has the same single field as EntpWAROrderEntryShipment but is registered
        ''' under its own XML type name, so the two types cannot be used interchangeably in code.
        ''' </summary>
        Private shipmentDateField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ShipmentDate() As String
            Get
                Return Me.shipmentDateField
            End Get
            Set
                Me.shipmentDateField = value
                Me.RaisePropertyChanged("ShipmentDate")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EntpWAROrderEntry-LineItemMergedClaim", [Namespace]:="com.dallatia.roadranger")>  _
    Partial Public Class EntpWAROrderEntryLineItemMergedClaim
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class mirrors EntpWAROrderEntryLineItem under a separate XML type name. RMAPartId
        ''' and InspectedDate are kept as unparsed text and written in the order 0 then 1.
        ''' </summary>
        Private rMAPartIdField As String
        
        Private inspectedDateField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RMAPartId() As String
            Get
                Return Me.rMAPartIdField
            End Get
            Set
                Me.rMAPartIdField = value
                Me.RaisePropertyChanged("RMAPartId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property InspectedDate() As String
            Get
                Return Me.inspectedDateField
            End Get
            Set
                Me.inspectedDateField = value
                Me.RaisePropertyChanged("InspectedDate")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This follows the same copy-then-invoke pattern as every other class here. Without
        ''' subscribers it does nothing, and with them each handler receives Me and the property
        ''' name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
