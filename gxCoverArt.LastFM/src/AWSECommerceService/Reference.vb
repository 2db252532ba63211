' Maps parts of a product-lookup XML response onto plain classes that XmlSerializer can read and
' write, and lets bound views follow changes to them. Each class pairs private backing fields with
' public properties, and every setter stores the value and then raises PropertyChanged through the
' class's own RaisePropertyChanged. Element attributes with Order values fix the child sequence
' the serializer reads and writes. Nested types link the classes: CollectionsCollection holds a
' CollectionsCollectionCollectionSummary, RelatedItems holds an array of RelatedItem, and each
' RelatedItem holds an Item. No class checks or converts values, so counts stay as strings and
' measurements stay as DecimalWithUnits.
Option Strict On
Option Explicit On


Namespace AWSECommerceService
    
    ''' <summary>
    ''' AnonymousType marks this as the inline type of an element in the service namespace rather
    ''' than a named schema type. Serializable permits runtime serialization, and
    ''' DebuggerStepThrough makes the debugger step over these accessors. The four measurements are
    ''' read and written as child elements in the order Height, Length, Weight, Width.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class ItemAttributesItemDimensions
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each backing field stays Nothing until its element is read or a caller assigns it, so
        ''' code that uses a dimension must check for Nothing first.
        ''' </summary>
        Private heightField As DecimalWithUnits
        
        Private lengthField As DecimalWithUnits
        
        Private weightField As DecimalWithUnits
        
        Private widthField As DecimalWithUnits
        
        ''' <summary>
        ''' Order:=0 puts Height first. Once any member of a class has an Order, the serializer
        ''' requires one on every serialized element member, so a new property here needs its own
        ''' number, such as 4.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Height() As DecimalWithUnits
            Get
                Return Me.heightField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads Height
                ' back sees the new value.
                Me.heightField = value
                ' The event fires on every assignment, even one that repeats the current value.
                Me.RaisePropertyChanged("Height")
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=1 makes Length the second child, after Height.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Length() As DecimalWithUnits
            Get
                Return Me.lengthField
            End Get
            Set
                Me.lengthField = value
                Me.RaisePropertyChanged("Length")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Weight() As DecimalWithUnits
            Get
                Return Me.weightField
            End Get
            Set
                Me.weightField = value
                Me.RaisePropertyChanged("Weight")
            End Set
        End Property
        
        ''' <summary>
        ''' Width is the last element, at Order:=3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Width() As DecimalWithUnits
            Get
                Return Me.widthField
            End Get
            Set
                Me.widthField = value
                Me.RaisePropertyChanged("Width")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the only member that INotifyPropertyChanged requires. Listeners get the sender
        ''' and the changed property's name as a string.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter calls this with its own property name. The string must match the property
        ''' name exactly, because listeners compare against it. A rename that misses the literal
        ''' leaves listeners waiting for a name that never arrives.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so this needs no null check.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds three text elements read in the order Name, Type, AudioFormat. Each is kept as the
    ''' exact text from the XML, with no parsing or validation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class ItemAttributesLanguage
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All three fields are Nothing when their elements are absent, so an element that is
        ''' missing can be told apart from one that is present but empty.
        ''' </summary>
        Private nameField As String
        
        Private typeField As String
        
        Private audioFormatField As String
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
                Me.RaisePropertyChanged("Type")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AudioFormat() As String
            Get
                Return Me.audioFormatField
            End Get
            Set
                Me.audioFormatField = value
                Me.RaisePropertyChanged("AudioFormat")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same four elements and order as ItemAttributesItemDimensions, but it is a separate
    ''' class. Neither can be assigned to the other, so code that moves dimensions between them must
    ''' copy the four values one by one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class ItemAttributesPackageDimensions
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' These fields stay Nothing when the response leaves a measurement out.
        ''' </summary>
        Private heightField As DecimalWithUnits
        
        Private lengthField As DecimalWithUnits
        
        Private weightField As DecimalWithUnits
        
        Private widthField As DecimalWithUnits
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Height() As DecimalWithUnits
            Get
                Return Me.heightField
            End Get
            Set
                Me.heightField = value
                Me.RaisePropertyChanged("Height")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Length() As DecimalWithUnits
            Get
                Return Me.lengthField
            End Get
            Set
                Me.lengthField = value
                Me.RaisePropertyChanged("Length")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Weight() As DecimalWithUnits
            Get
                Return Me.weightField
            End Get
            Set
                Me.weightField = value
                Me.RaisePropertyChanged("Weight")
            End Set
        End Property
        
        ''' <summary>
        ''' Width closes the sequence at Order:=3, as in the item dimensions class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Width() As DecimalWithUnits
            Get
                Return Me.widthField
            End Get
            Set
                Me.widthField = value
                Me.RaisePropertyChanged("Width")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one page of related items. Elements are read in this order: the relationship, its
    ''' type, the total count, the page count, the current page number, and then the repeated
    ''' RelatedItem elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class RelatedItems
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This value works together with relationshipFieldSpecified below. The flag, not this
        ''' field, decides whether the element appears in the output.
        ''' </summary>
        Private relationshipField As RelatedItemsRelationship
        
        ''' <summary>
        ''' The flag defaults to False, so a new instance writes no Relationship element.
        ''' </summary>
        Private relationshipFieldSpecified As Boolean
        
        Private relationshipTypeField As String
        
        Private relatedItemCountField As String
        
        Private relatedItemPageCountField As String
        
        Private relatedItemPageField As String
        
        Private relatedItemField() As RelatedItem
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Relationship() As RelatedItemsRelationship
            Get
                Return Me.relationshipField
            End Get
            Set
                Me.relationshipField = value
                Me.RaisePropertyChanged("Relationship")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. By serializer convention, a Boolean named
        ''' after a member plus "Specified" controls whether that member is written, and the
        ''' serializer sets it True when the element is read. Setting Relationship alone leaves this
        ''' False, so the element is dropped on output until the caller also sets this flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RelationshipSpecified() As Boolean
            Get
                Return Me.relationshipFieldSpecified
            End Get
            Set
                Me.relationshipFieldSpecified = value
                Me.RaisePropertyChanged("RelationshipSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' This free-text companion to Relationship has no Specified flag. Because it is a
        ''' reference type, Nothing is enough to omit it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property RelationshipType() As String
            Get
                Return Me.relationshipTypeField
            End Get
            Set
                Me.relationshipTypeField = value
                Me.RaisePropertyChanged("RelationshipType")
            End Set
        End Property
        
        ''' <summary>
        ''' The nonNegativeInteger element is held as String. For example, element text "12" is
        ''' stored as "12", and callers must parse it themselves. A value that is not a number
        ''' passes through here unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=2)>  _
        Public Property RelatedItemCount() As String
            Get
                Return Me.relatedItemCountField
            End Get
            Set
                Me.relatedItemCountField = value
                Me.RaisePropertyChanged("RelatedItemCount")
            End Set
        End Property
        
        ''' <summary>
        ''' This is also held as text, at Order:=3. A caller that works out the number of pages must
        ''' parse both this and RelatedItemPage.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=3)>  _
        Public Property RelatedItemPageCount() As String
            Get
                Return Me.relatedItemPageCountField
            End Get
            Set
                Me.relatedItemPageCountField = value
                Me.RaisePropertyChanged("RelatedItemPageCount")
            End Set
        End Property
        
        ''' <summary>
        ''' The current page number, kept as text and serialized after the page count.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=4)>  _
        Public Property RelatedItemPage() As String
            Get
                Return Me.relatedItemPageField
            End Get
            Set
                Me.relatedItemPageField = value
                Me.RaisePropertyChanged("RelatedItemPage")
            End Set
        End Property
        
        ''' <summary>
        ''' This is a flat array with no wrapper element: each RelatedItem child becomes one entry,
        ''' in document order. When no such child is present, the property stays Nothing rather than
        ''' an empty array, so check before looping. Replacing the array raises the event, but
        ''' changing an entry in place does not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RelatedItem", Order:=5)>  _
        Public Property RelatedItem() As RelatedItem()
            Get
                Return Me.relatedItemField
            End Get
            Set
                Me.relatedItemField = value
                Me.RaisePropertyChanged("RelatedItem")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class RelatedItem
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each RelatedItem wraps exactly one Item. The property and its type share the name Item.
        ''' </summary>
        Private itemField As Item
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Item() As Item
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Groups a summary, a parent, and then any number of CollectionItem elements, read in that
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class CollectionsCollection
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stays Nothing when the summary element is absent.
        ''' </summary>
        Private collectionSummaryField As CollectionsCollectionCollectionSummary
        
        Private collectionParentField As CollectionsCollectionCollectionParent
        
        Private collectionItemField() As CollectionsCollectionCollectionItem
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CollectionSummary() As CollectionsCollectionCollectionSummary
            Get
                Return Me.collectionSummaryField
            End Get
            Set
                Me.collectionSummaryField = value
                Me.RaisePropertyChanged("CollectionSummary")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CollectionParent() As CollectionsCollectionCollectionParent
            Get
                Return Me.collectionParentField
            End Get
            Set
                Me.collectionParentField = value
                Me.RaisePropertyChanged("CollectionParent")
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated CollectionItem children fill this array with no wrapper element. When there are
        ''' none, it stays Nothing, and editing entries in place raises no event.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CollectionItem", Order:=2)>  _
        Public Property CollectionItem() As CollectionsCollectionCollectionItem()
            Get
                Return Me.collectionItemField
            End Get
            Set
                Me.collectionItemField = value
                Me.RaisePropertyChanged("CollectionItem")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds four Price values in a fixed order: lowest list price, highest list price, lowest sale
    ''' price, highest sale price. The class does not compare them, so a lowest value above the
    ''' matching highest value is stored as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class CollectionsCollectionCollectionSummary
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Any of the four prices may be Nothing if the response omits it, so callers must not
        ''' assume all four are present.
        ''' </summary>
        Private lowestListPriceField As Price
        
        Private highestListPriceField As Price
        
        Private lowestSalePriceField As Price
        
        Private highestSalePriceField As Price
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property LowestListPrice() As Price
            Get
                Return Me.lowestListPriceField
            End Get
            Set
                Me.lowestListPriceField = value
                Me.RaisePropertyChanged("LowestListPrice")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property HighestListPrice() As Price
            Get
                Return Me.highestListPriceField
            End Get
            Set
                Me.highestListPriceField = value
                Me.RaisePropertyChanged("HighestListPrice")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property LowestSalePrice() As Price
            Get
                Return Me.lowestSalePriceField
            End Get
            Set
                Me.lowestSalePriceField = value
                Me.RaisePropertyChanged("LowestSalePrice")
            End Set
        End Property
        
        ''' <summary>
        ''' HighestSalePrice is the last element, at Order:=3. A new price added to this class would
        ''' need Order:=4 to keep the sequence valid.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property HighestSalePrice() As Price
            Get
                Return Me.highestSalePriceField
            End Get
            Set
                Me.highestSalePriceField = value
                Me.RaisePropertyChanged("HighestSalePrice")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as the other classes: the setters pass their property names here, and
        ''' nothing is raised if no one is listening.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
