' The reports the program prints. Each names its report; no layout is written.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' ReportClass uses ResourceName to find the report's embedded resource, so each string set below
''' must match that resource's name exactly. A mismatch is not caught when the object is
''' constructed.
''' </summary>
Public Class crArtistList
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crArtistList.rpt"
    End Sub
End Class

Public Class crArtistControl
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crArtistControl.rpt"
    End Sub
End Class

Public Class crBidsheet
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crBidsheet.rpt"
    End Sub
End Class

''' <summary>
''' The constructor only records the resource name. This code does not load the layout, bind data or
''' print, so everything beyond naming the report happens wherever these objects are used.
''' </summary>
Public Class crAuctionList
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crAuctionList.rpt"
    End Sub
End Class

Public Class crPrintshopControl
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crPrintshopControl.rpt"
    End Sub
End Class

Public Class crPrintshopDisplaySheet
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crPrintshopDisplaySheet.rpt"
    End Sub
End Class

Public Class crBidderReceipt
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crBidderReceipt.rpt"
    End Sub
End Class

Public Class crStatisticsReport
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crStatisticsReport.rpt"
    End Sub
End Class

''' <summary>
''' To add another report, follow the same pattern: a class inheriting ReportClass whose constructor
''' sets ResourceName to the new report's resource.
''' </summary>
Public Class crTreasurerReport
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crTreasurerReport.rpt"
    End Sub
End Class

Public Class crPrintshopReceipt
    Inherits ReportClass
    Public Sub New()
        ResourceName = "crPrintshopReceipt.rpt"
    End Sub
End Class
