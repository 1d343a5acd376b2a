' Typed report class for CrysCom_Detail.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysCom_Detail
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysCom_Detail.rpt"
        End Get
    End Property
End Class
