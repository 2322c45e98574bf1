Partial Class FrmMDI_DOGOVOR
    Inherits System.Windows.Forms.Form

    Public WithEvents DOGMenuFilter As ToolStripMenuItem

End Class
