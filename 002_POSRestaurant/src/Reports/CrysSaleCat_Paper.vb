' Typed report class for CrysSaleCat_Paper.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysSaleCat_Paper
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysSaleCat_Paper.rpt"
        End Get
    End Property
End Class
