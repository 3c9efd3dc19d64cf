''' <summary>
''' The item master for pesticide items: the same screen as FrmItemMast, with its own field
''' settings and the MRK BY field, writing EntryType 'Pesticide' and listing only those items.
''' </summary>
Public Class FrmItemMastPestisize
    Public Sub New()
        InitializeComponent()
        SettingTable = "ItemMastSettingPestisize"
        ItemEntryType = "Pesticide"
        ListFilter = "EntryType='Pesticide'"
    End Sub
End Class
