''' <summary>
''' The detail sheet of the selected item (selInvItem row 0): one line per field, then its picture.
''' frmMain fits the tempPicture object into the square SizingBox before binding the data; both
''' start as the same 3-inch square (sizes in twips, 1440 to the inch).
''' </summary>
Public Class HsItemDetail
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        Title = "HomeStuff Item Detail"
        TableName = "selInvItem"
        OneLinePerField = True
        AddField("Description", "Description")
        AddField("Model", "Model")
        AddField("SerialNumber", "Serial Number")
        AddField("UPC", "UPC")
        AddField("ItemState", "State")
        AddField("PurchDt", "Purchased")
        AddField("PurchPrice", "Price")
        AddField("RepValue", "Replacement Value")
        AddField("RepValDt", "Valued On")
        AddField("WarrantyDt", "Warranty Until")
        AddField("WrtyNotes", "Warranty Notes")
        AddField("Notes", "Notes")
        AddReportObject("SizingBox", 0, 4320, 4320)
        AddReportObject("tempPicture", 0, 4320, 4320)
    End Sub
End Class
