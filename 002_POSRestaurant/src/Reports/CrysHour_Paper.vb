' Typed report class for CrysHour_Paper.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysHour_Paper
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysHour_Paper.rpt"
        End Get
    End Property
End Class
