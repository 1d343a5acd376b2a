' Typed report class for CrysAccDaily.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysAccDaily
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysAccDaily.rpt"
        End Get
    End Property
End Class
