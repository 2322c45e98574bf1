Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmListViolations_SVO_OPLATA


    Inherits System.Windows.Forms.Form

#Region "Enabled Changed"

#End Region
End Class
