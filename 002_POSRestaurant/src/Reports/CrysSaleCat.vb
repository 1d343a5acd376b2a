' Typed report class for CrysSaleCat.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysSaleCat
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysSaleCat.rpt"
        End Get
    End Property
End Class
