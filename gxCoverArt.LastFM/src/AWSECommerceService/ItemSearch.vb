' Describes the request envelope for an item search call so that XmlSerializer can turn it into
' XML in the service namespace declared on the class. The class holds five plain string settings,
' one request in Shared and any number of requests in Request. Each property setter stores its
' value and then raises PropertyChanged with the property's own name, so bound listeners see every
' assignment. No value is checked or defaulted here.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace AWSECommerceService

    ''' <summary>
    ''' AnonymousType means the class has no named schema type of its own, while its child elements
    ''' still take the namespace given here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://webservices.amazon.com/AWSECommerceService/2011-08-01")>  _
    Public Class ItemSearch
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The properties below write these fields and then raise the change event; writing a field
        ''' directly raises nothing.
        ''' </summary>
        Private marketplaceDomainField As String

        Private aWSAccessKeyIdField As String

        Private associateTagField As String

        Private xMLEscapingField As String

        Private validateField As String

        Private sharedField As ItemSearchRequest

        Private requestField() As ItemSearchRequest

        ''' <summary>
        ''' The Order values 0 to 6 fix the element sequence in the XML; XmlSerializer requires that
        ''' once any element member has Order, every element member does.
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property XMLEscaping() As String
            Get
                Return Me.xMLEscapingField
            End Get
            Set
                Me.xMLEscapingField = value
                Me.RaisePropertyChanged("XMLEscaping")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Validate() As String
            Get
                Return Me.validateField
            End Get
            Set
                Me.validateField = value
                Me.RaisePropertyChanged("Validate")
            End Set
        End Property

        ''' <summary>
        ''' The brackets are needed because Shared is a VB keyword; the event still reports the
        ''' plain name "Shared".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property [Shared]() As ItemSearchRequest
            Get
                Return Me.sharedField
            End Get
            Set
                Me.sharedField = value
                Me.RaisePropertyChanged("Shared")
            End Set
        End Property

        ''' <summary>
        ''' An array marked with XmlElement is written as repeated sibling "Request" elements with
        ''' no wrapper element; a Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Request", Order:=6)>  _
        Public Property Request() As ItemSearchRequest()
            Get
                Return Me.requestField
            End Get
            Set
                Me.requestField = value
                Me.RaisePropertyChanged("Request")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The event is raised on every set, even when the new value equals the old one; with no
        ''' handlers attached, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
