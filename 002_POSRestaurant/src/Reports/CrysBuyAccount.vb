' Typed report class for CrysBuyAccount.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysBuyAccount
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysBuyAccount.rpt"
        End Get
    End Property
End Class
