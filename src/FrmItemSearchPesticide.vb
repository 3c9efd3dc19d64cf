''' <summary>
''' FrmItemSearch limited to pesticide items (EntryType 'Pesticide').
''' </summary>
Public Class FrmItemSearchPesticide
    Public Sub New()
        InitializeComponent()
        ListFilter = " and EntryType='Pesticide'"
    End Sub
End Class
