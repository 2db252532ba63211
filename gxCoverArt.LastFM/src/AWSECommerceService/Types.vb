' The Amazon service types that the generated files in this folder refer to but do not declare.
' Nothing in the add-in calls them, so each is a plain declaration.
Namespace AWSECommerceService

    Public Class Price
    End Class

    Public Class DecimalWithUnits
    End Class

    Public Class OperationRequest
    End Class

    Public Class ItemSearchRequest
    End Class

    Public Class ItemLookupRequest
    End Class

    Public Class BrowseNodeLookupRequest
    End Class

    Public Class Request
    End Class

    Public Class Promotion
    End Class

    Public Class OfferListing
    End Class

    Public Class LoyaltyPoints
    End Class

    Public Class Items
    End Class

    Public Class ItemSearchResponse
    End Class

    Public Class Item
    End Class

    Public Class BrowseNode
    End Class

    Public Enum RelatedItemsRelationship
        Parents
        Children
    End Enum

End Namespace
