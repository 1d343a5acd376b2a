' Typed report class for CrysPayment.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysPayment
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysPayment.rpt"
        End Get
    End Property
End Class
