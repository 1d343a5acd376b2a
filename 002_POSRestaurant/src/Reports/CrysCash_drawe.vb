' Typed report class for CrysCash_drawe.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysCash_drawe
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysCash_drawe.rpt"
        End Get
    End Property
End Class
