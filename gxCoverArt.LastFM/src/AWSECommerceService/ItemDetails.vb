' Defines data classes that XmlSerializer fills from, and writes back to, elements in the
' AWSECommerceService response namespace: customer reviews, editorial reviews, similar products,
' accessories, disc track listings and browse node lists. Each class keeps one private backing
' field per property. Every setter stores the value and then raises PropertyChanged with the
' property's name, so bound views see changes made by the serializer and by code alike. Nesting
' carries the data: BrowseNodes holds a Request and an array of BrowseNode, and TracksDisc holds
' an array of TracksDiscTrack. Optional Boolean elements are paired with an XmlIgnore'd Specified
' flag that decides whether they are written.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace AWSECommerceService
    
    ''' <summary>
    ''' AnonymousType:=true maps the class to a schema type with no name of its own, so the XML
    ''' element name comes from the property that holds the object, not from the class name. The
    ''' Namespace argument qualifies its child elements with the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class CustomerReviews
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the text of the IFrameURL element and stays Nothing when the response omits it.
        ''' </summary>
        Private iFrameURLField As String
        
        Private hasReviewsField As Boolean
        
        ''' <summary>
        ''' Records whether HasReviews appeared in the XML, because a plain Boolean cannot tell an
        ''' absent element from one holding false.
        ''' </summary>
        Private hasReviewsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Order fixes the sequence in which elements are read and written. Once one element member
        ''' of a class has an Order, XmlSerializer requires a distinct Order on all of them, so any
        ''' new element property needs one too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IFrameURL() As String
            Get
                Return Me.iFrameURLField
            End Get
            Set
                Me.iFrameURLField = value
                ' The event fires on every assignment, even when the new value equals the old one,
                ' so handlers can run repeatedly while a document is deserialized.
                Me.RaisePropertyChanged("IFrameURL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property HasReviews() As Boolean
            Get
                Return Me.hasReviewsField
            End Get
            Set
                Me.hasReviewsField = value
                Me.RaisePropertyChanged("HasReviews")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer writes HasReviews only when this flag is True, and it sets the flag to
        ''' True when it reads the element. XmlIgnore keeps the flag itself out of the XML. For
        ''' example, HasReviews False with the flag False writes no HasReviews element at all, while
        ''' the flag True writes the element with the value false.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HasReviewsSpecified() As Boolean
            Get
                Return Me.hasReviewsFieldSpecified
            End Get
            Set
                Me.hasReviewsFieldSpecified = value
                Me.RaisePropertyChanged("HasReviewsSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' When nothing is subscribed, RaiseEvent does nothing and throws nothing, so the setters
        ''' behave the same whether or not anything is bound.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed in must match a property name exactly, because binding code uses it to
        ''' decide which property to reread. A misspelt name would leave bound views showing stale
        ''' values.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds one editorial text with its source. Content is kept as an opaque string and is not
    ''' parsed or trimmed here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class EditorialReview
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private sourceField As String
        
        Private contentField As String
        
        Private isLinkSuppressedField As Boolean
        
        ''' <summary>
        ''' Follows the same pattern as HasReviewsSpecified: IsLinkSuppressed is written only when
        ''' this flag is True, so a false value can be sent or left out on purpose.
        ''' </summary>
        Private isLinkSuppressedFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Source() As String
            Get
                Return Me.sourceField
            End Get
            Set
                Me.sourceField = value
                Me.RaisePropertyChanged("Source")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Content() As String
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
                Me.RaisePropertyChanged("Content")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property IsLinkSuppressed() As Boolean
            Get
                Return Me.isLinkSuppressedField
            End Get
            Set
                Me.isLinkSuppressedField = value
                Me.RaisePropertyChanged("IsLinkSuppressed")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsLinkSuppressedSpecified() As Boolean
            Get
                Return Me.isLinkSuppressedFieldSpecified
            End Get
            Set
                Me.isLinkSuppressedFieldSpecified = value
                Me.RaisePropertyChanged("IsLinkSuppressedSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' SimilarProductsSimilarProduct and AccessoriesAccessory share the same two elements in the
    ''' same order, ASIN then Title. They are still separate types, so an object of one cannot be
    ''' assigned where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class SimilarProductsSimilarProduct
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The identifier is kept as a string, so its characters, including any leading zeros, come
        ''' back exactly as they appeared in the XML.
        ''' </summary>
        Private aSINField As String
        
        Private titleField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ASIN() As String
            Get
                Return Me.aSINField
            End Get
            Set
                Me.aSINField = value
                Me.RaisePropertyChanged("ASIN")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
                Me.RaisePropertyChanged("Title")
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
    Public Class AccessoriesAccessory
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private aSINField As String
        
        Private titleField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ASIN() As String
            Get
                Return Me.aSINField
            End Get
            Set
                Me.aSINField = value
                Me.RaisePropertyChanged("ASIN")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
                Me.RaisePropertyChanged("Title")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Represents one disc of a track listing: a Number attribute on the disc element plus one
    ''' TracksDiscTrack for each Track child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class TracksDisc
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private trackField() As TracksDiscTrack
        
        Private numberField As String
        
        ''' <summary>
        ''' Naming the element Track with no XmlArray wrapper turns each repeated Track child into
        ''' one array item directly under the disc element. Replacing the whole array raises the
        ''' event, but changing an item inside the array does not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Track", Order:=0)>  _
        Public Property Track() As TracksDiscTrack()
            Get
                Return Me.trackField
            End Get
            Set
                Me.trackField = value
                Me.RaisePropertyChanged("Track")
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped as an XML attribute rather than a child element. The positiveInteger value is
        ''' held in a String, so callers must parse it before comparing or sorting. For example,
        ''' discs numbered 2 and 10 sort as 10, 2 when compared as text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="positiveInteger")>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
                Me.RaisePropertyChanged("Number")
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
    Public Class TracksDiscTrack
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private numberField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' The same string-held positiveInteger attribute as TracksDisc.Number, so track order must
        ''' also be computed on parsed numbers rather than on text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="positiveInteger")>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
                Me.RaisePropertyChanged("Number")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText maps the element's own text content rather than a child element. A Track element
        ''' with attribute Number 1 and inner text Intro therefore yields Number "1" and Value
        ''' "Intro".
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Groups the browse nodes returned for a request. The Request element comes first and the
    ''' BrowseNode elements follow, matching their Order values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class BrowseNodes
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private requestField As Request
        
        Private browseNodeField() As BrowseNode
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Request() As Request
            Get
                Return Me.requestField
            End Get
            Set
                Me.requestField = value
                Me.RaisePropertyChanged("Request")
            End Set
        End Property
        
        ''' <summary>
        ''' As with TracksDisc.Track, each BrowseNode child becomes one array item without a wrapper
        ''' element. The field is Nothing until something assigns it, so callers should check it
        ''' before indexing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BrowseNode", Order:=1)>  _
        Public Property BrowseNode() As BrowseNode()
            Get
                Return Me.browseNodeField
            End Get
            Set
                Me.browseNodeField = value
                Me.RaisePropertyChanged("BrowseNode")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The helper is Protected, so a derived class can raise change notifications for
        ''' properties it adds, using the same event as the base setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
