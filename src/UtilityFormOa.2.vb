' Holds every control of a spreadsheet import form as a Friend WithEvents field of a sealed
' partial form class, so handlers can attach with Handles clauses and other code in the assembly
' can reach them. The controls fall into group boxes for import, row range, sheet, data and
' status. Two DataGrid controls sit beside two ContextMenu objects, one offering copy, paste,
' clear and refresh items and the other copy and paste. Plain text boxes carry the search text,
' the start and end rows and the key, name, value, date and notes columns.
Partial Public NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form

End Class
