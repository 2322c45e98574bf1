' Implements the IMDI interface on this form, identifying it by the fixed MDIForm.PD kind and
' exposing its GridPD grid and DocumentsContextMenuFilter menu through read-only properties.
Partial Public Class FrmMDI_PD
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

#Region " IMDI "
    Public ReadOnly Property MDIType() As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            ' Constant result that does not depend on any form state.
            Return MDI.MDIForm.PD
        End Get
    End Property
    Public ReadOnly Property Table() As BCCAS.Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridPD
        End Get
    End Property
    Public ReadOnly Property FilterMenu() As System.Windows.Forms.ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return DocumentsContextMenuFilter
        End Get
    End Property
#End Region

End Class
