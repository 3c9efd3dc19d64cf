Public Class RptLedger
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RptLedger.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set(ByVal value As Boolean)
			'Do nothing
		End Set
	End Property

	Public Overrides Property FullResourceName() As String
		Get
			Return "GalnoTix.RptLedger.rpt"
		End Get
		Set(ByVal value As String)
			'Do nothing
		End Set
	End Property

End Class
