' Stand-in for the Crystal Reports viewer: it shows the rows of the table its report was given
' in a read-only grid. The display switches are kept as set; there is no toolbar or group tree.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGridView

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean = True
        Public Property DisplayToolbar As Boolean = True
        Public Property DisplayStatusBar As Boolean = True
        Public Property ShowPrintButton As Boolean = True

        Public Sub New()
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            Controls.Add(grid)
        End Sub

        Private _reportSource As Object

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                grid.DataSource = CType(value, ReportDocument).Table
                grid.AutoResizeColumns()
            End Set
        End Property
    End Class
End Namespace
