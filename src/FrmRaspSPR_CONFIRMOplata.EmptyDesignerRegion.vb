Imports BCCAS.Data

Partial Public Class FrmRaspSPR_CONFIRMOplata
    Inherits System.Windows.Forms.Form

#Region "Designer"

#End Region

End Class
