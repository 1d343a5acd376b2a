' Stand-in for Crystal Reports: the program imports these namespaces without naming anything
' in them, so each holds one empty type so that it exists.
Namespace CrystalDecisions.Shared
    Public Class ConnectionInfo
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
    End Interface
End Namespace
