Imports BCCAS.Data
Imports Microsoft.VisualBasic.FileIO

Partial Public Class FrmXmlDoc_PsContract

    Inherits System.Windows.Forms.Form


End Class
