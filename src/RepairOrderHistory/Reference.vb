' Holds two XML-serialized data records: a request carrying one VIN string, and a warranty-claim
' part line with a name, a description and a quantity. Both use the same setter pattern, storing
' the value and then raising PropertyChanged, and XmlElement Order fixes the element sequence.
Option Strict On
Option Explicit On


Namespace RepairOrderHistory
    
    ''' <summary>
    ''' AnonymousType true makes this the inline content of its request element rather than a named
    ''' schema type. Its only member is VIN at Order 0, sent as whatever text is assigned, with no
    ''' length or format check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="com.dallatia.zalvozo")>  _
    Public Class RepairOrderRequest
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private vINField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VIN() As String
            Get
                Return Me.vINField
            End Get
            Set
                Me.vINField = value
                Me.RaisePropertyChanged("VIN")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setting VIN with no listener
        ''' only stores the value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One part line of a claim. Its three fields use Order 0 to 2, so a new member must use Order
    ''' 3 or later to keep XmlSerializer's rule that every member carries Order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.zalvozo")>  _
    Public Class SoltatoWmsWarrantyClaimPart
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private partNameField As String
        
        Private entpPartDescriptionField As String
        
        ''' <summary>
        ''' Quantity is text, not a number, so arithmetic on it needs an explicit parse; a missing
        ''' element leaves it Nothing.
        ''' </summary>
        Private quantityField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PartName() As String
            Get
                Return Me.partNameField
            End Get
            Set
                Me.partNameField = value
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
