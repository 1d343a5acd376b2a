' Typed report class for CrysDebt_owner.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysDebt_owner
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysDebt_owner.rpt"
        End Get
    End Property
End Class
