''' <summary>
''' The item list sorted by item type, then by description within each type.
''' </summary>
Public Class HsByItemType
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        Title = "HomeStuff Items by Item Type"
        TableName = "Reports1"
        SortFields = New String() {"typeName", "Description"}
        AddField("typeName", "Item Type")
        AddField("Description", "Description")
        AddField("mfgName", "Manufacturer")
        AddField("Model", "Model")
        AddField("PurchDt", "Purchased")
        AddField("PurchPrice", "Price")
        AddField("RepValue", "Repl. Value")
    End Sub
End Class
