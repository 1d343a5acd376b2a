' Typed report class for CrysCancel_Order.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysCancel_Order
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysCancel_Order.rpt"
        End Get
    End Property
End Class
