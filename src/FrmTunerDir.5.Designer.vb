Partial Class FrmTunerDir
    Inherits System.Windows.Forms.Form

End Class
