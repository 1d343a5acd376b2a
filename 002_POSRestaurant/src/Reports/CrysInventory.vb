' Typed report class for CrysInventory.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysInventory
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysInventory.rpt"
        End Get
    End Property
End Class
