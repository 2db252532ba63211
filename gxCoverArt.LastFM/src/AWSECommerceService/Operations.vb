' Describes the XML and SOAP message shapes for three service calls, item search, item lookup and
' browse-node lookup, and for the data they carry. Data classes keep each child element in a
' private field behind a property, and every setter stores the value and then raises
' PropertyChanged with that property's name, so bound views can refresh. The classes whose names
' end in 1 each hold one such object and mark it as a message body member, so the service layer
' puts it straight into the SOAP request or reply. Element order on the wire comes from each
' property's Order value, not from the order of declaration.
Option Strict On
Option Explicit On


Namespace AWSECommerceService
    
    ''' <summary>
    ''' Bin holds a named group from a reply: its name, an item count and any number of name/value
    ''' parameters. AnonymousType:=true means the schema gives it no type name of its own, so the
    ''' element name comes from wherever a containing type uses it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class Bin
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields are written only through the property setters, so every change made
        ''' through the public surface raises PropertyChanged.
        ''' </summary>
        Private binNameField As String
        
        ''' <summary>
        ''' Kept as text even though the schema type is positiveInteger, so callers must parse it
        ''' themselves and deal with a missing element, which leaves this Nothing.
        ''' </summary>
        Private binItemCountField As String
        
        ''' <summary>
        ''' Each BinParameter element in the XML becomes one entry of this array, with no wrapper
        ''' element around the group, because the array property carries XmlElementAttribute rather
        ''' than XmlArrayAttribute.
        ''' </summary>
        Private binParameterField() As BinBinParameter
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property BinName() As String
            Get
                Return Me.binNameField
            End Get
            Set
                Me.binNameField = value
                ' Raised on every assignment, even when the new value equals the old one, because
                ' nothing compares them; the literal must match the property name exactly or
                ' listeners bound to BinName will not refresh.
                Me.RaisePropertyChanged("BinName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="positiveInteger", Order:=1)>  _
        Public Property BinItemCount() As String
            Get
                Return Me.binItemCountField
            End Get
            Set
                Me.binItemCountField = value
                ' The schema type affects only how the value is described on the wire; the string
                ' is stored as given, so "0" or "abc" set here reaches the serializer unchanged.
                Me.RaisePropertyChanged("BinItemCount")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BinParameter", Order:=2)>  _
        Public Property BinParameter() As BinBinParameter()
            Get
                Return Me.binParameterField
            End Get
            Set
                Me.binParameterField = value
                ' Replacing the whole array raises the event, but changing an entry inside the
                ' current array does not, because that never passes through this setter.
                Me.RaisePropertyChanged("BinParameter")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared to satisfy INotifyPropertyChanged; nothing in this class needs a handler to be
        ''' attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Visual Basic's RaiseEvent does nothing when no handler is attached, so setters may call
        ''' this before anyone subscribes. Protected so that a derived class can report changes to
        ''' its own members the same way.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class BinBinParameter
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' One name/value pair of a Bin's parameters; both parts stay raw strings with no checks on
        ''' content.
        ''' </summary>
        Private nameField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside this setter the implicit parameter value hides the Value property (names
                ' are case-insensitive), so this line stores the incoming argument in the field
                ' and does not call the property again.
                Me.valueField = value
                ' The event name is the property name Value, not the field name, so listeners see
                ' the same name they bind to.
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ItemSearchRequest1
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01", Order:=0)>  _
        Public ItemSearch As ItemSearch
        
        '''<remarks/>
        Public Sub New()
            ' The parameterless constructor lets the service layer create an empty wrapper and
            ' fill ItemSearch afterwards, for example while reading a reply.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal ItemSearch As ItemSearch)
            MyBase.New
            ' With IsWrapped:=false on the contract, the object stored here is written as the body
            ' element itself, with no extra element around it.
            Me.ItemSearch = ItemSearch
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ItemSearchResponse1
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01", Order:=0)>  _
        Public ItemSearchResponse As ItemSearchResponse
        
        '''<remarks/>
        Public Sub New()
            ' Used when a reply is read; the ItemSearchResponse field is then filled in after the
            ' object is built.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal ItemSearchResponse As ItemSearchResponse)
            MyBase.New
            ' Stores the reply body object given by the caller; no checks are made, so Nothing is
            ' accepted.
            Me.ItemSearchResponse = ItemSearchResponse
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class ItemLookup
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The first five elements (Order 0 to 4) are plain strings sent with the lookup. The class
        ''' does no validation; a string left Nothing is simply omitted from the XML, since these
        ''' elements are not marked nullable.
        ''' </summary>
        Private marketplaceDomainField As String
        
        ''' <summary>
        ''' The access key is carried as an ordinary element of the request body, so anything that
        ''' dumps this object or its XML also exposes it.
        ''' </summary>
        Private aWSAccessKeyIdField As String
        
        Private associateTagField As String
        
        Private validateField As String
        
        Private xMLEscapingField As String
        
        ''' <summary>
        ''' A single ItemLookupRequest carried once beside the Request array; both use the same
        ''' type, and the service decides how they combine.
        ''' </summary>
        Private sharedField As ItemLookupRequest
        
        ''' <summary>
        ''' Each Request element becomes one entry here. Because Order is set on every member,
        ''' XmlSerializer requires Order on any new serialized property too; the next free number in
        ''' this class is 7.
        ''' </summary>
        Private requestField() As ItemLookupRequest
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MarketplaceDomain() As String
            Get
                Return Me.marketplaceDomainField
            End Get
            Set
                Me.marketplaceDomainField = value
                Me.RaisePropertyChanged("MarketplaceDomain")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AWSAccessKeyId() As String
            Get
                Return Me.aWSAccessKeyIdField
            End Get
            Set
                Me.aWSAccessKeyIdField = value
                Me.RaisePropertyChanged("AWSAccessKeyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AssociateTag() As String
            Get
                Return Me.associateTagField
            End Get
            Set
                Me.associateTagField = value
                Me.RaisePropertyChanged("AssociateTag")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Validate() As String
            Get
                Return Me.validateField
            End Get
            Set
                Me.validateField = value
                Me.RaisePropertyChanged("Validate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property XMLEscaping() As String
            Get
                Return Me.xMLEscapingField
            End Get
            Set
                Me.xMLEscapingField = value
                Me.RaisePropertyChanged("XMLEscaping")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property [Shared]() As ItemLookupRequest
            Get
                ' The property is written [Shared] because Shared is a Visual Basic keyword; the
                ' XML element name and the event name are both the plain word Shared.
                Return Me.sharedField
            End Get
            Set
                Me.sharedField = value
                Me.RaisePropertyChanged("Shared")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Request", Order:=6)>  _
        Public Property Request() As ItemLookupRequest()
            Get
                ' Returns the live array, so a caller that edits entries in place changes this
                ' object without raising PropertyChanged.
                Return Me.requestField
            End Get
            Set
                Me.requestField = value
                Me.RaisePropertyChanged("Request")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class ItemLookupResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Reply to an item lookup: one OperationRequest element followed by any number of Items
        ''' elements, in that order on the wire.
        ''' </summary>
        Private operationRequestField As OperationRequest
        
        ''' <summary>
        ''' Each Items element in the reply becomes one entry, with no wrapper element around them.
        ''' </summary>
        Private itemsField() As Items
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OperationRequest() As OperationRequest
            Get
                Return Me.operationRequestField
            End Get
            Set
                Me.operationRequestField = value
                Me.RaisePropertyChanged("OperationRequest")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Items", Order:=1)>  _
        Public Property Items() As Items()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
                ' Raised only when the whole array is replaced, which is what the serializer does
                ' while reading a reply.
                Me.RaisePropertyChanged("Items")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ItemLookupRequest1
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01", Order:=0)>  _
        Public ItemLookup As ItemLookup
        
        '''<remarks/>
        Public Sub New()
            ' The parameterless form exists so the wrapper can be built first and ItemLookup
            ' assigned later.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal ItemLookup As ItemLookup)
            MyBase.New
            ' The ItemLookup placed here becomes the SOAP body element itself, because the
            ' contract is not wrapped.
            Me.ItemLookup = ItemLookup
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ItemLookupResponse1
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01", Order:=0)>  _
        Public ItemLookupResponse As ItemLookupResponse
        
        '''<remarks/>
        Public Sub New()
            ' Used on the reply side; the body member is filled after construction.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal ItemLookupResponse As ItemLookupResponse)
            MyBase.New
            ' Keeps whatever reply body object the caller passes, without checking it.
            Me.ItemLookupResponse = ItemLookupResponse
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class BrowseNodeLookup
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' BrowseNodeLookup has the same element names, types and Order numbers 0 to 6 as
        ''' ItemLookup, except that Shared and Request use BrowseNodeLookupRequest; a change to the
        ''' common string elements of one request class likely needs the same change in the other.
        ''' </summary>
        Private marketplaceDomainField As String
        
        Private aWSAccessKeyIdField As String
        
        Private associateTagField As String
        
        Private validateField As String
        
        Private xMLEscapingField As String
        
        ''' <summary>
        ''' A single BrowseNodeLookupRequest sent once, written after the five string elements and
        ''' before the Request entries because of its Order of 5.
        ''' </summary>
        Private sharedField As BrowseNodeLookupRequest
        
        ''' <summary>
        ''' Each Request element becomes one entry here, written last because its Order is 6.
        ''' </summary>
        Private requestField() As BrowseNodeLookupRequest
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MarketplaceDomain() As String
            Get
                Return Me.marketplaceDomainField
            End Get
            Set
                Me.marketplaceDomainField = value
                Me.RaisePropertyChanged("MarketplaceDomain")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AWSAccessKeyId() As String
            Get
                Return Me.aWSAccessKeyIdField
            End Get
            Set
                Me.aWSAccessKeyIdField = value
                Me.RaisePropertyChanged("AWSAccessKeyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AssociateTag() As String
            Get
                Return Me.associateTagField
            End Get
            Set
                Me.associateTagField = value
                Me.RaisePropertyChanged("AssociateTag")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Validate() As String
            Get
                Return Me.validateField
            End Get
            Set
                Me.validateField = value
                Me.RaisePropertyChanged("Validate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property XMLEscaping() As String
            Get
                Return Me.xMLEscapingField
            End Get
            Set
                Me.xMLEscapingField = value
                Me.RaisePropertyChanged("XMLEscaping")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property [Shared]() As BrowseNodeLookupRequest
            Get
                Return Me.sharedField
            End Get
            Set
                Me.sharedField = value
                ' Bracketed property name, plain event name, as in ItemLookup, because Shared is a
                ' keyword.
                Me.RaisePropertyChanged("Shared")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Request", Order:=6)>  _
        Public Property Request() As BrowseNodeLookupRequest()
            Get
                Return Me.requestField
            End Get
            Set
                Me.requestField = value
                Me.RaisePropertyChanged("Request")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class BrowseNodeLookupResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Reply to a browse-node lookup: one OperationRequest element followed by any number of
        ''' BrowseNodes elements.
        ''' </summary>
        Private operationRequestField As OperationRequest
        
        ''' <summary>
        ''' Each BrowseNodes element in the reply becomes one entry, with no wrapper element around
        ''' them.
        ''' </summary>
        Private browseNodesField() As BrowseNodes
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OperationRequest() As OperationRequest
            Get
                Return Me.operationRequestField
            End Get
            Set
                Me.operationRequestField = value
                Me.RaisePropertyChanged("OperationRequest")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BrowseNodes", Order:=1)>  _
        Public Property BrowseNodes() As BrowseNodes()
            Get
                Return Me.browseNodesField
            End Get
            Set
                Me.browseNodesField = value
                ' Raised when the array is replaced as a whole; editing entries in place raises
                ' nothing.
                Me.RaisePropertyChanged("BrowseNodes")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class BrowseNodeLookupRequest1
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01", Order:=0)>  _
        Public BrowseNodeLookup As BrowseNodeLookup
        
        '''<remarks/>
        Public Sub New()
            ' Lets the wrapper be created empty and BrowseNodeLookup assigned afterwards.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal BrowseNodeLookup As BrowseNodeLookup)
            MyBase.New
            ' The object stored here is written directly as the SOAP body element, since IsWrapped
            ' is false.
            Me.BrowseNodeLookup = BrowseNodeLookup
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class BrowseNodeLookupResponse1
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01", Order:=0)>  _
        Public BrowseNodeLookupResponse As BrowseNodeLookupResponse
        
        '''<remarks/>
        Public Sub New()
            ' Used on the reply side, where the body member is filled after construction.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal BrowseNodeLookupResponse As BrowseNodeLookupResponse)
            MyBase.New
            ' Keeps the reply body object the caller passes, without checking for Nothing.
            Me.BrowseNodeLookupResponse = BrowseNodeLookupResponse
        End Sub
    End Class
    
End Namespace
