' Typed report class for CrysBillDetail.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysBillDetail
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysBillDetail.rpt"
        End Get
    End Property
End Class
