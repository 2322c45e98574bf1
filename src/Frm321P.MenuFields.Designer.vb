Partial Class Frm321P
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuColorNotSend As System.Windows.Forms.MenuItem
    Friend WithEvents MnuShowLegNotSend As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColorOffNotSend As System.Windows.Forms.MenuItem
    Friend WithEvents MnuAllMonitor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCriticalOper As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFiltrMonitor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFiltrNotSend As System.Windows.Forms.MenuItem
    Friend WithEvents MnuAllOperNotSend As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperNotCheck As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperAddUser As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperAddSystem As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperCheck As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFiltrSend As System.Windows.Forms.MenuItem
    Friend WithEvents MnuAllOperSend As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperSendToday As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperSendFirst As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperSendTerror As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOperSendEdit As System.Windows.Forms.MenuItem
    Friend WithEvents lbText As System.Windows.Forms.Label
End Class
