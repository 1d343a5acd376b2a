' Typed report class for CrysRe_Name.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysRe_Name
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysRe_Name.rpt"
        End Get
    End Property
End Class
