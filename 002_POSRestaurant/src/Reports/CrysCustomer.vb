' Typed report class for CrysCustomer.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysCustomer
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysCustomer.rpt"
        End Get
    End Property
End Class
