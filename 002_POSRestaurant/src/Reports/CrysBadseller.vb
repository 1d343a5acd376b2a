' Typed report class for CrysBadseller.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysBadseller
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysBadseller.rpt"
        End Get
    End Property
End Class
