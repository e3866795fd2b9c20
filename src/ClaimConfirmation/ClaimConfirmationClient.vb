' Defines the XML-serialized records and the SOAP client for a claim-confirmation call. A caller
' passes a ClaimConfirmationRequest to ClaimConfirmationPortTypeClient.getClaimConfirmation. That
' method wraps it in the getClaimConfirmationRequest message, sends it over the WCF channel, and
' unwraps the ClaimConfirmationResponse from getClaimConfirmationResponse. The response carries a
' status string and an array of SoltatoWmsWarrantyClaim records, each holding scalar claim fields
' and several nested arrays. Every data property follows one pattern: the setter stores the value
' in its backing field and then raises PropertyChanged with the property's name, while XmlElement
' or XmlArray Order values fix the element sequence on the wire.
Option Strict On
Option Explicit On


Namespace ClaimConfirmation
    
    ''' <summary>
    ''' One claim record as exchanged with the service. Every scalar is typed String, including
    ''' amounts, dates and codes, so XmlSerializer copies element text without parsing or validating
    ''' it and callers do any numeric or date conversion themselves. Order runs from 0 to 37 across
    ''' all serialized members. XmlSerializer requires that once Order is used on one member of a
    ''' type it is used on every one, so a new property needs the next value (38). Renumbering
    ''' changes the expected element sequence and can break deserialization of incoming messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="com.dallatia.zalvozo")>  _
    Public Class SoltatoWmsWarrantyClaim
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The backing fields have no initializers, so every scalar starts as Nothing and stays
        ''' Nothing when its element is absent from the incoming XML. XmlSerializer leaves Nothing
        ''' strings out when writing.
        ''' </summary>
        Private payToAccountNameField As String
        
        Private claimCategoryField As String
        
        Private claimStatusField As String
        
        Private attnToField As String
        
        Private currencyCodeField As String
        
        Private dealerNameField As String
        
        Private eNTPClaimSourceField As String
        
        Private eNTPClaimSubTypeField As String
        
        Private eNTPClaimTypeField As String
        
        Private eNTPAddressLine1Field As String
        
        Private eNTPCityField As String
        
        Private eNTPCountryField As String
        
        Private eNTPStateField As String
        
        Private eNTPZipCodeField As String
        
        Private eNTPDealerCodeField As String
        
        Private eNTPPaymentMethodField As String
        
        Private eNTPRepairOrderField As String
        
        Private eNTPReturnLocationField As String
        
        Private eNTPVINField As String
        
        Private paytoCustomerField As String
        
        ''' <summary>
        ''' The total is text in whatever format the service sends, so turning it into a number
        ''' needs an explicit parse with a chosen culture. For example, "1234.50" read under a
        ''' culture that uses a comma as the decimal mark would not give 1234.5. Nothing here ties
        ''' this value to the three approved amounts below.
        ''' </summary>
        Private totalClaimAmountField As String
        
        ''' <summary>
        ''' The closed date is kept as raw text, and no date format is enforced here.
        ''' </summary>
        Private eNTPClaimClosedDateField As String
        
        Private eNTPClaimNumberField As String
        
        Private eNTPPrimaryResponsibilityCodeField As String
        
        Private eNTPPrimaryCausalPartNameField As String
        
        Private eNTPDealerMainFaxField As String
        
        Private eNTPDealerMainPhoneField As String
        
        Private eNTPRFMApproverField As String
        
        Private eNTPOrderField As String
        
        ''' <summary>
        ''' The approved labor, other and parts amounts are independent strings; the class neither
        ''' sums them nor checks them against TotalClaimAmount.
        ''' </summary>
        Private eNTPApprovedLaborAmountField As String
        
        Private eNTPApprovedOtherAmountField As String
        
        Private eNTPApprovedPartsAmountField As String
        
        ''' <summary>
        ''' The six list fields hold plain arrays and start as Nothing. Code that loops over a list
        ''' must check for Nothing first, because the service can omit that wrapper element.
        ''' </summary>
        Private listOfSoltatoClaimPaymentField() As SoltatoClaimPayment
        
        Private listOfSoltatoWMSWarrantyClaimItemField() As SoltatoWMSWarrantyClaimItem
        
        Private listOfEntpWAROrderEntryOrdersMergedClaimField() As EntpWAROrderEntryOrdersMergedClaim
        
        Private listOfEntpWAROrderEntryOrdersField() As EntpWAROrderEntryOrders
        
        Private listOfSoltaToWMSWarrantyClaimNoteField() As SoltaToWMSWarrantyClaimNote
        
        Private listOfEntpWARPartsShipmentField() As EntpWARPartsShipment
        
        ''' <summary>
        ''' Every scalar property below works the same way: Get returns the field directly, and Set
        ''' assigns first and raises afterwards, so a PropertyChanged handler that reads the
        ''' property already sees the new value. There is no equality check, so assigning the same
        ''' value still raises the event, and so does each assignment XmlSerializer makes while
        ''' filling the object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PayToAccountName() As String
            Get
                Return Me.payToAccountNameField
            End Get
            Set
                Me.payToAccountNameField = value
                ' The name is a string literal that must match the property name exactly. Renaming
                ' the property without updating this string leaves bound listeners watching a name
                ' that is never raised.
                Me.RaisePropertyChanged("PayToAccountName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ClaimCategory() As String
            Get
                Return Me.claimCategoryField
            End Get
            Set
                Me.claimCategoryField = value
                Me.RaisePropertyChanged("ClaimCategory")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ClaimStatus() As String
            Get
                Return Me.claimStatusField
            End Get
            Set
                Me.claimStatusField = value
                Me.RaisePropertyChanged("ClaimStatus")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property AttnTo() As String
            Get
                Return Me.attnToField
            End Get
            Set
                Me.attnToField = value
                Me.RaisePropertyChanged("AttnTo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
                Me.RaisePropertyChanged("CurrencyCode")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property DealerName() As String
            Get
                Return Me.dealerNameField
            End Get
            Set
                Me.dealerNameField = value
                Me.RaisePropertyChanged("DealerName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ENTPClaimSource() As String
            Get
                Return Me.eNTPClaimSourceField
            End Get
            Set
                Me.eNTPClaimSourceField = value
                Me.RaisePropertyChanged("ENTPClaimSource")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property ENTPClaimSubType() As String
            Get
                Return Me.eNTPClaimSubTypeField
            End Get
            Set
                Me.eNTPClaimSubTypeField = value
                Me.RaisePropertyChanged("ENTPClaimSubType")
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
        Public Property ENTPAddressLine1() As String
            Get
                Return Me.eNTPAddressLine1Field
            End Get
            Set
                Me.eNTPAddressLine1Field = value
                Me.RaisePropertyChanged("ENTPAddressLine1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property ENTPCity() As String
            Get
                Return Me.eNTPCityField
            End Get
            Set
                Me.eNTPCityField = value
                Me.RaisePropertyChanged("ENTPCity")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property ENTPCountry() As String
            Get
                Return Me.eNTPCountryField
            End Get
            Set
                Me.eNTPCountryField = value
                Me.RaisePropertyChanged("ENTPCountry")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property ENTPState() As String
            Get
                Return Me.eNTPStateField
            End Get
            Set
                Me.eNTPStateField = value
                Me.RaisePropertyChanged("ENTPState")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property ENTPZipCode() As String
            Get
                Return Me.eNTPZipCodeField
            End Get
            Set
                Me.eNTPZipCodeField = value
                Me.RaisePropertyChanged("ENTPZipCode")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property ENTPDealerCode() As String
            Get
                Return Me.eNTPDealerCodeField
            End Get
            Set
                Me.eNTPDealerCodeField = value
                Me.RaisePropertyChanged("ENTPDealerCode")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property ENTPPaymentMethod() As String
            Get
                Return Me.eNTPPaymentMethodField
            End Get
            Set
                Me.eNTPPaymentMethodField = value
                Me.RaisePropertyChanged("ENTPPaymentMethod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property ENTPRepairOrder() As String
            Get
                Return Me.eNTPRepairOrderField
            End Get
            Set
                Me.eNTPRepairOrderField = value
                Me.RaisePropertyChanged("ENTPRepairOrder")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property ENTPReturnLocation() As String
            Get
                Return Me.eNTPReturnLocationField
            End Get
            Set
                Me.eNTPReturnLocationField = value
                Me.RaisePropertyChanged("ENTPReturnLocation")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property ENTPVIN() As String
            Get
                Return Me.eNTPVINField
            End Get
            Set
                Me.eNTPVINField = value
                Me.RaisePropertyChanged("ENTPVIN")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property PaytoCustomer() As String
            Get
                Return Me.paytoCustomerField
            End Get
            Set
                Me.paytoCustomerField = value
                Me.RaisePropertyChanged("PaytoCustomer")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property TotalClaimAmount() As String
            Get
                Return Me.totalClaimAmountField
            End Get
            Set
                Me.totalClaimAmountField = value
                Me.RaisePropertyChanged("TotalClaimAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property ENTPClaimClosedDate() As String
            Get
                Return Me.eNTPClaimClosedDateField
            End Get
            Set
                Me.eNTPClaimClosedDateField = value
                Me.RaisePropertyChanged("ENTPClaimClosedDate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property ENTPClaimNumber() As String
            Get
                Return Me.eNTPClaimNumberField
            End Get
            Set
                Me.eNTPClaimNumberField = value
                Me.RaisePropertyChanged("ENTPClaimNumber")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property ENTPPrimaryResponsibilityCode() As String
            Get
                Return Me.eNTPPrimaryResponsibilityCodeField
            End Get
            Set
                Me.eNTPPrimaryResponsibilityCodeField = value
                Me.RaisePropertyChanged("ENTPPrimaryResponsibilityCode")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property ENTPPrimaryCausalPartName() As String
            Get
                Return Me.eNTPPrimaryCausalPartNameField
            End Get
            Set
                Me.eNTPPrimaryCausalPartNameField = value
                Me.RaisePropertyChanged("ENTPPrimaryCausalPartName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property ENTPDealerMainFax() As String
            Get
                Return Me.eNTPDealerMainFaxField
            End Get
            Set
                Me.eNTPDealerMainFaxField = value
                Me.RaisePropertyChanged("ENTPDealerMainFax")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property ENTPDealerMainPhone() As String
            Get
                Return Me.eNTPDealerMainPhoneField
            End Get
            Set
                Me.eNTPDealerMainPhoneField = value
                Me.RaisePropertyChanged("ENTPDealerMainPhone")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property ENTPRFMApprover() As String
            Get
                Return Me.eNTPRFMApproverField
            End Get
            Set
                Me.eNTPRFMApproverField = value
                Me.RaisePropertyChanged("ENTPRFMApprover")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property ENTPOrder() As String
            Get
                Return Me.eNTPOrderField
            End Get
            Set
                Me.eNTPOrderField = value
                Me.RaisePropertyChanged("ENTPOrder")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property ENTPApprovedLaborAmount() As String
            Get
                Return Me.eNTPApprovedLaborAmountField
            End Get
            Set
                Me.eNTPApprovedLaborAmountField = value
                Me.RaisePropertyChanged("ENTPApprovedLaborAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property ENTPApprovedOtherAmount() As String
            Get
                Return Me.eNTPApprovedOtherAmountField
            End Get
            Set
                Me.eNTPApprovedOtherAmountField = value
                Me.RaisePropertyChanged("ENTPApprovedOtherAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property ENTPApprovedPartsAmount() As String
            Get
                Return Me.eNTPApprovedPartsAmountField
            End Get
            Set
                Me.eNTPApprovedPartsAmountField = value
                Me.RaisePropertyChanged("ENTPApprovedPartsAmount")
            End Set
        End Property
        
        ''' <summary>
        ''' The lists use XmlArray rather than XmlElement, so each one is written as a single
        ''' wrapper element named after the property, with one child element per array entry.
        ''' IsNullable false means a Nothing entry in the array is skipped rather than written as an
        ''' xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=32),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfSoltatoClaimPayment() As SoltatoClaimPayment()
            Get
                ' The getter hands out the stored array itself, so replacing an entry inside it
                ' changes this object without raising PropertyChanged. Only assigning a new array
                ' through the setter raises the event.
                Return Me.listOfSoltatoClaimPaymentField
            End Get
            Set
                Me.listOfSoltatoClaimPaymentField = value
                Me.RaisePropertyChanged("ListOfSoltatoClaimPayment")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=33),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfSoltatoWMSWarrantyClaimItem() As SoltatoWMSWarrantyClaimItem()
            Get
                Return Me.listOfSoltatoWMSWarrantyClaimItemField
            End Get
            Set
                Me.listOfSoltatoWMSWarrantyClaimItemField = value
                Me.RaisePropertyChanged("ListOfSoltatoWMSWarrantyClaimItem")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=34),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWAROrderEntryOrdersMergedClaim() As EntpWAROrderEntryOrdersMergedClaim()
            Get
                Return Me.listOfEntpWAROrderEntryOrdersMergedClaimField
            End Get
            Set
                Me.listOfEntpWAROrderEntryOrdersMergedClaimField = value
                Me.RaisePropertyChanged("ListOfEntpWAROrderEntryOrdersMergedClaim")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=35),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWAROrderEntryOrders() As EntpWAROrderEntryOrders()
            Get
                Return Me.listOfEntpWAROrderEntryOrdersField
            End Get
            Set
                Me.listOfEntpWAROrderEntryOrdersField = value
                Me.RaisePropertyChanged("ListOfEntpWAROrderEntryOrders")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=36),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfSoltaToWMSWarrantyClaimNote() As SoltaToWMSWarrantyClaimNote()
            Get
                Return Me.listOfSoltaToWMSWarrantyClaimNoteField
            End Get
            Set
                Me.listOfSoltaToWMSWarrantyClaimNoteField = value
                Me.RaisePropertyChanged("ListOfSoltaToWMSWarrantyClaimNote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=37),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWARPartsShipment() As EntpWARPartsShipment()
            Get
                Return Me.listOfEntpWARPartsShipmentField
            End Get
            Set
                Me.listOfEntpWARPartsShipmentField = value
                Me.RaisePropertyChanged("ListOfEntpWARPartsShipment")
            End Set
        End Property
        
        ''' <summary>
        ''' This event fires only from this class's own setters, so changes made to objects held in
        ''' its arrays do not raise it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' A new PropertyChangedEventArgs is built on each call. RaiseEvent does nothing when no
        ''' handler is attached, so with no listeners the setters simply store the value. The method
        ''' is Protected so a derived class can raise the event for its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The outer response body holds a status text plus the confirmed claims. AnonymousType true
    ''' marks it as declared inline under its element in the schema rather than as a named schema
    ''' type. Each array entry reuses SoltatoWmsWarrantyClaim, so that class's Order sequence
    ''' applies to every claim in the list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="com.dallatia.zalvozo")>  _
    Public Class ClaimConfirmationResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The service's status text is held exactly as sent and is not interpreted anywhere in
        ''' this code.
        ''' </summary>
        Private responseField As String
        
        Private listOfEntpWarClaimConfirmationField() As SoltatoWmsWarrantyClaim
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Response() As String
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
                Me.RaisePropertyChanged("Response")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places the list after Response. The wrapper element takes its name from this
        ''' property, while the entries inside are SoltatoWmsWarrantyClaim records.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ListOfEntpWarClaimConfirmation() As SoltatoWmsWarrantyClaim()
            Get
                Return Me.listOfEntpWarClaimConfirmationField
            End Get
            Set
                Me.listOfEntpWarClaimConfirmationField = value
                Me.RaisePropertyChanged("ListOfEntpWarClaimConfirmation")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for the outgoing SOAP body. IsWrapped false puts the
    ''' ClaimConfirmationRequest element directly in the body with no operation-named wrapper around
    ''' it, so the request's own element is the top element of the body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class getClaimConfirmationRequest
        
        ''' <summary>
        ''' This is a public field, not a property; WCF finds it through MessageBodyMember. The
        ''' namespace given here must match the service's schema namespace for the element to be
        ''' recognised.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="com.dallatia.zalvozo", Order:=0)>  _
        Public ClaimConfirmationRequest As ClaimConfirmationRequest
        
        ''' <summary>
        ''' Leaves ClaimConfirmationRequest as Nothing; getClaimConfirmation below uses this
        ''' constructor and sets the field afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the message body in one step.
        ''' </summary>
        Public Sub New(ByVal ClaimConfirmationRequest As ClaimConfirmationRequest)
            MyBase.New
            Me.ClaimConfirmationRequest = ClaimConfirmationRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Inbound counterpart of the request message. WCF deserializes the unwrapped response body
    ''' into the ClaimConfirmationResponse field, which getClaimConfirmation then returns to the
    ''' caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class getClaimConfirmationResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="com.dallatia.zalvozo", Order:=0)>  _
        Public ClaimConfirmationResponse As ClaimConfirmationResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ClaimConfirmationResponse As ClaimConfirmationResponse)
            MyBase.New
            Me.ClaimConfirmationResponse = ClaimConfirmationResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Typed proxy over ClientBase. The base class builds a channel for the
    ''' ClaimConfirmationPortType contract, either from configuration or from a supplied binding and
    ''' address, and this class forwards calls to that channel. The client owns the channel, so
    ''' callers should Close it when done, or Abort it after a fault.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ClaimConfirmationPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of ClaimConfirmationPortType)
        Implements ClaimConfirmationPortType
        
        ''' <summary>
        ''' Uses the only endpoint configured for this contract; construction throws if
        ''' configuration holds none or several for it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, which is how several endpoints for
        ''' the same contract are told apart.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviors from the named endpoint but replaces its address with
        ''' remoteAddress, given as a URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Bypasses configuration entirely; the caller supplies both binding and address in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Explicit implementation of the contract's getClaimConfirmation. EditorBrowsable Advanced
        ''' hides it from IntelliSense so callers use the simpler overload below. It passes the
        ''' whole message object to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ClaimConfirmation_ClaimConfirmationPortType_getClaimConfirmation(ByVal request As getClaimConfirmationRequest) As getClaimConfirmationResponse Implements ClaimConfirmationPortType.getClaimConfirmation
            ' Reading Channel creates the channel on first use, and the call opens the client
            ' automatically if it is not yet open. Transport errors and SOAP faults surface here
            ' as exceptions.
            Return MyBase.Channel.getClaimConfirmation(request)
        End Function
        
        ''' <summary>
        ''' The caller-facing entry point takes and returns the payload types, so callers never
        ''' handle the message contracts.
        ''' </summary>
        Public Function getClaimConfirmation(ByVal ClaimConfirmationRequest As ClaimConfirmationRequest) As ClaimConfirmationResponse
            Dim inValue As getClaimConfirmationRequest = New getClaimConfirmationRequest()
            inValue.ClaimConfirmationRequest = ClaimConfirmationRequest
            ' The cast to the interface is needed because the contract method is implemented under
            ' a different name and takes the message type. Calling getClaimConfirmation on Me
            ' would resolve to this overload, which under Option Strict rejects a
            ' getClaimConfirmationRequest argument.
            Dim retVal As getClaimConfirmationResponse = CType(Me,ClaimConfirmationPortType).getClaimConfirmation(inValue)
            ' Returns the unwrapped body. A Nothing argument is not rejected before sending; it is
            ' placed in the message as is.
            Return retVal.ClaimConfirmationResponse
        End Function
    End Class
End Namespace
