' Designer-generated part of an MDI form that implements MDI.IMDI and keeps one filter setting.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMDI_UK
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    'Требуется системой Windows Forms Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shared, so every instance reads and changes this one value, which starts at FilterUK.All.
    ''' </summary>
    Public Shared Filter As FilterUK = FilterUK.All

End Class
