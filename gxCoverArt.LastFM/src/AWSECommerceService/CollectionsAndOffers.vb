Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace AWSECommerceService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Partial Public Class CollectionsCollectionCollectionParent
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' AnonymousType:=true means the class name never appears in the XML. Element names come
        ''' from the property that holds an instance, so renaming this class leaves the wire format
        ''' unchanged.
        ''' </summary>
        Private aSINField As String
        
        ''' <summary>
        ''' Holds the Title element text exactly as read, with no trimming or validation. If the
        ''' element is absent on read, the field keeps its default of Nothing.
        ''' </summary>
        Private titleField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ASIN() As String
            Get
                ' Returns the stored string directly. Reading never raises PropertyChanged; only
                ' the setters notify.
                Return Me.aSINField
            End Get
            Set
                ' Nothing is accepted without a check. A Nothing ASIN leaves the element out when
                ' the object is written back to XML, because XmlElementAttribute does not emit nil
                ' elements by default.
                Me.aSINField = value
                ' The event fires on every assignment, even when the new value equals the old one,
                ' because no comparison is made. The string must match the property name exactly,
                ' since a misspelling still compiles but bound listeners never see the update.
                Me.RaisePropertyChanged("ASIN")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                ' Title and ASIN are independent. Setting one never touches the other field or
                ' raises the other's notification.
                Me.titleField = value
                ' Listeners receive "Title" as the PropertyName, so any handler that switches on
                ' names must match this literal exactly, including case.
                Me.RaisePropertyChanged("Title")
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring the event with Implements binds it to INotifyPropertyChanged. Code holding the
        ''' object only through that interface can then subscribe and receive the same
        ''' notifications.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in the class routes through here, passing its own property name. Being
        ''' Protected, it also lets a derived class raise notifications for its own properties with
        ''' the same null guard.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The handler is copied to a local before the check so that a subscriber removed on
            ' another thread between the test and the call cannot cause a NullReferenceException.
            ' PropertyChangedEvent is the event's own backing field and is Nothing while no one is
            ' subscribed.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the method only copies the delegate and returns, so setters add
            ' almost no work when nothing is bound.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the thread that called the setter, before the
                ' setter returns. An exception thrown by a handler propagates out of the property
                ' assignment.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Partial Public Class CollectionsCollectionCollectionItem
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same shape as CollectionsCollectionCollectionParent. The Order values on the properties
        ''' put ASIN first and Title second whenever the object is written.
        ''' </summary>
        Private aSINField As String
        
        ''' <summary>
        ''' Like ASIN, this stays Nothing until it is assigned or filled from a Title element.
        ''' </summary>
        Private titleField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ASIN() As String
            Get
                Return Me.aSINField
            End Get
            Set
                Me.aSINField = value
                ' The field is written before the notification, so a handler that reads ASIN sees
                ' the new value.
                Me.RaisePropertyChanged("ASIN")
            End Set
        End Property
        
        '''<remarks/>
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
        
        ''' <summary>
        ''' Each class declares its own event. Subscribing to one item does not report changes made
        ''' to a parent object or to any other instance.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This body is identical in every class here, so a change to notification behaviour has to
        ''' be repeated in each class separately.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as the other classes: a local copy guards against the last handler
            ' being removed between the check and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Partial Public Class OfferSummary
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The four Lowest price fields hold Price objects by reference. Changing a member of a
        ''' Price after assignment does not raise this class's PropertyChanged, because only these
        ''' setters notify.
        ''' </summary>
        Private lowestNewPriceField As Price
        
        ''' <summary>
        ''' Order values 0 through 7 fix the element sequence: the four prices are written first,
        ''' then the four totals. Swapping Order values changes the XML layout.
        ''' </summary>
        Private lowestUsedPriceField As Price
        
        Private lowestCollectiblePriceField As Price
        
        Private lowestRefurbishedPriceField As Price
        
        ''' <summary>
        ''' The totals carry no numeric DataType and keep the raw element text, so callers must
        ''' parse them. For example, Integer.Parse("3") gives 3, while parsing Nothing throws.
        ''' </summary>
        Private totalNewField As String
        
        Private totalUsedField As String
        
        Private totalCollectibleField As String
        
        Private totalRefurbishedField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property LowestNewPrice() As Price
            Get
                Return Me.lowestNewPriceField
            End Get
            Set
                Me.lowestNewPriceField = value
                Me.RaisePropertyChanged("LowestNewPrice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property LowestUsedPrice() As Price
            Get
                Return Me.lowestUsedPriceField
            End Get
            Set
                Me.lowestUsedPriceField = value
                Me.RaisePropertyChanged("LowestUsedPrice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property LowestCollectiblePrice() As Price
            Get
                Return Me.lowestCollectiblePriceField
            End Get
            Set
                Me.lowestCollectiblePriceField = value
                Me.RaisePropertyChanged("LowestCollectiblePrice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property LowestRefurbishedPrice() As Price
            Get
                Return Me.lowestRefurbishedPriceField
            End Get
            Set
                Me.lowestRefurbishedPriceField = value
                Me.RaisePropertyChanged("LowestRefurbishedPrice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property TotalNew() As String
            Get
                Return Me.totalNewField
            End Get
            Set
                ' Assigning "0" and assigning Nothing differ. "0" is written as an element whose
                ' text is 0, while Nothing omits the element entirely.
                Me.totalNewField = value
                Me.RaisePropertyChanged("TotalNew")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property TotalUsed() As String
            Get
                Return Me.totalUsedField
            End Get
            Set
                Me.totalUsedField = value
                Me.RaisePropertyChanged("TotalUsed")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property TotalCollectible() As String
            Get
                Return Me.totalCollectibleField
            End Get
            Set
                Me.totalCollectibleField = value
                Me.RaisePropertyChanged("TotalCollectible")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property TotalRefurbished() As String
            Get
                Return Me.totalRefurbishedField
            End Get
            Set
                Me.totalRefurbishedField = value
                Me.RaisePropertyChanged("TotalRefurbished")
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribing here reports only these eight properties being replaced. Notifications
        ''' raised by the Price objects held here are not forwarded.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as the other classes: a local copy guards against the last handler
            ' being removed between the check and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Partial Public Class Offers
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' TotalOffers and TotalOfferPages are declared with the nonNegativeInteger schema type but
        ''' stored as String. That type has no upper bound, so Integer.Parse throws
        ''' OverflowException for text above 2147483647.
        ''' </summary>
        Private totalOffersField As String
        
        ''' <summary>
        ''' No relation between TotalOffers, TotalOfferPages and the length of the Offer array is
        ''' enforced here. Each value is set independently.
        ''' </summary>
        Private totalOfferPagesField As String
        
        ''' <summary>
        ''' MoreOffersUrl is plain text. No URI parsing or validation happens on assignment.
        ''' </summary>
        Private moreOffersUrlField As String
        
        ''' <summary>
        ''' XmlElementAttribute("Offer") on the property makes each array entry a sibling Offer
        ''' element directly inside this element, with no wrapping element. The field can be
        ''' Nothing, so callers check before looping.
        ''' </summary>
        Private offerField() As Offer
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>  _
        Public Property TotalOffers() As String
            Get
                Return Me.totalOffersField
            End Get
            Set
                Me.totalOffersField = value
                Me.RaisePropertyChanged("TotalOffers")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=1)>  _
        Public Property TotalOfferPages() As String
            Get
                Return Me.totalOfferPagesField
            End Get
            Set
                Me.totalOfferPagesField = value
                Me.RaisePropertyChanged("TotalOfferPages")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property MoreOffersUrl() As String
            Get
                Return Me.moreOffersUrlField
            End Get
            Set
                Me.moreOffersUrlField = value
                Me.RaisePropertyChanged("MoreOffersUrl")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Offer", Order:=3)>  _
        Public Property Offer() As Offer()
            Get
                ' Returns the array instance held in the field. Writing to an element, as in
                ' Offer(0) = x, therefore changes this object without raising PropertyChanged.
                Return Me.offerField
            End Get
            Set
                ' Stores the caller's array reference, so later changes the caller makes to that
                ' array show up here. Only replacing the whole array notifies.
                Me.offerField = value
                Me.RaisePropertyChanged("Offer")
            End Set
        End Property
        
        ''' <summary>
        ''' Only replacement of these four properties is reported. Changes made through an Offer's
        ''' own setters raise that Offer's event, not this one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as the other classes: a local copy guards against the last handler
            ' being removed between the check and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' A new PropertyChangedEventArgs is allocated for each notification that reaches
                ' subscribers, even when the same name repeats.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Partial Public Class Offer
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Merchant, OfferAttributes and LoyaltyPoints are single nested objects, while
        ''' OfferListing and Promotions are arrays. Each reference stays Nothing when the XML lacks
        ''' that element.
        ''' </summary>
        Private merchantField As Merchant
        
        Private offerAttributesField As OfferAttributes
        
        ''' <summary>
        ''' OfferListing uses XmlElementAttribute, so its entries appear as repeated OfferListing
        ''' siblings with no wrapper, unlike Promotions.
        ''' </summary>
        Private offerListingField() As OfferListing
        
        Private loyaltyPointsField As LoyaltyPoints
        
        ''' <summary>
        ''' Promotions uses XmlArrayAttribute, so its entries sit inside a single Promotions wrapper
        ''' element, each as a Promotion child.
        ''' </summary>
        Private promotionsField() As Promotion
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Merchant() As Merchant
            Get
                Return Me.merchantField
            End Get
            Set
                Me.merchantField = value
                Me.RaisePropertyChanged("Merchant")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property OfferAttributes() As OfferAttributes
            Get
                Return Me.offerAttributesField
            End Get
            Set
                Me.offerAttributesField = value
                Me.RaisePropertyChanged("OfferAttributes")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("OfferListing", Order:=2)>  _
        Public Property OfferListing() As OfferListing()
            Get
                Return Me.offerListingField
            End Get
            Set
                Me.offerListingField = value
                Me.RaisePropertyChanged("OfferListing")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property LoyaltyPoints() As LoyaltyPoints
            Get
                Return Me.loyaltyPointsField
            End Get
            Set
                Me.loyaltyPointsField = value
                Me.RaisePropertyChanged("LoyaltyPoints")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=4),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Promotion", IsNullable:=false)>  _
        Public Property Promotions() As Promotion()
            Get
                ' Because the array items are marked IsNullable false, Nothing entries are skipped
                ' on write rather than emitted as nil elements. An array of three entries with one
                ' Nothing writes two Promotion children.
                Return Me.promotionsField
            End Get
            Set
                Me.promotionsField = value
                Me.RaisePropertyChanged("Promotions")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as the other classes: a local copy guards against the last handler
            ' being removed between the check and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Partial Public Class Merchant
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Merchant holds only the Name text. Callers must check that Offer.Merchant is not Nothing
        ''' before reading Name.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                ' The event reports "Name" as the property name. A handler attached to an Offer
                ' does not see this change, because it is raised only on the Merchant instance.
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as the other classes: a local copy guards against the last handler
            ' being removed between the check and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Partial Public Class OfferAttributes
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Condition is free text as read. No set of allowed values is checked here, so comparisons
        ''' against a particular condition string must match its spelling and case exactly.
        ''' </summary>
        Private conditionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Condition() As String
            Get
                Return Me.conditionField
            End Get
            Set
                Me.conditionField = value
                Me.RaisePropertyChanged("Condition")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as the other classes: a local copy guards against the last handler
            ' being removed between the check and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers receive Me as the sender, so one handler shared across several
                ' OfferAttributes objects can tell which one changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
