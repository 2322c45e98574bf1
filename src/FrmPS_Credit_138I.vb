' Declares the state and control fields of a Windows Forms form as one part of a partial class.
' Code elsewhere in the class fills and reads these plain fields, so what a field holds at any
' moment depends on the order in which that code runs. Controls are declared WithEvents so that
' handlers can attach through Handles clauses. The grid and column types come from BCCAS.Data.
Imports BCCAS.Data

Partial Public Class FrmPS_Credit_138I
    Inherits Form
    ''' <summary>
    ''' Being ReadOnly, this delegate can only be set in its declaration or a constructor, so it
    ''' stays fixed for the instance's life. As an Action, it takes no arguments and returns
    ''' nothing.
    ''' </summary>
    Private ReadOnly _userOperation As Action
    ''' <summary>
    ''' A class-level Dim is Private, and Int32 is the same type as Integer. Both ids read 0 until
    ''' code assigns them.
    ''' </summary>
    Dim _resident_id As Int32
    Dim _ps_id As Int32

#Region "Объявление объекта Выбор лица"
#End Region

    'для заполнения комбобокса с лицами договора


    'для заполнения комбо по заполнению фио с "ВСЕ" в тегах Подписи
    ''' <summary>
    ''' Integer fields start at 0 until assigned, so 0 is what is read before any signer has been
    ''' chosen.
    ''' </summary>
    Dim CurUpolnomBID As Integer
    ''' <summary>
    ''' These start at 0 the same way as CurUpolnomBID, so a stored 0 looks the same as "not yet
    ''' chosen" unless other code tells the two apart.
    ''' </summary>
    Dim CurUpolnomR1ID As Integer
    Dim CurUpolnomR2ID As Integer


    'Определение строки содержащей колонку "Дата перевода" в grid с Переводами
    Dim strKVALK As String  'Переменная для хранения кода валюты



    ''' <summary>
    ''' Holding the value from before the edit lets later code compare it with the current value.
    ''' Until it is assigned it is Nothing, not an empty string.
    ''' </summary>
    Dim strTypePS_BeforEdit As String   'Переменная для хранения 2-го кода ПС ДО его редактирования

    ''' <summary>
    ''' Shared means one copy for every open instance of the form. If two instances assign it, the
    ''' later one wins, and it is Nothing until the first assignment. Its type is the DataGrid
    ''' control, not the BCCAS.Data.GridView used for the other grids.
    ''' </summary>
    Public Shared FGridZadol As DataGrid      'для работы из других форм
    ''' <summary>
    ''' Shared like FGridZadol, so all instances see the same Button reference, whichever instance
    ''' set it last.
    ''' </summary>
    Public Shared psbtnEdit As Button   'для работы из других форм
    Public Shared psbtnDelete As Button   'для работы из других форм

    ''' <summary>
    ''' The array is Nothing until assigned, so reading its Length or indexing it before then throws
    ''' a NullReferenceException.
    ''' </summary>
    Dim ArrayOsnClosePS As String()


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents, assigning a new control to a field detaches the Handles-clause
    ''' handlers from the old control and attaches them to the new one. Friend access lets other
    ''' code in the same assembly reach each control.
    ''' </summary>
    Friend WithEvents btnEditDogovor As System.Windows.Forms.Button
    Friend WithEvents btnAddDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents tbN_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbRegN1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbRegN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbKodContract As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents TabResidentRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents tbKPP As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbOGRN As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbOffice As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbKorpus As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbHouse As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbPunkt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbRegion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbSub As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNameR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabIn_PartnerRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents TabContractRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents tbR3_G7 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS_DR As TextBox
    Friend WithEvents tbDATE_PS_NAPRAV As TextBox
    Friend WithEvents cmbTYPE_PS_NAPRAV As ComboBox
    Friend WithEvents tbDATE_DOC_PRED As TextBox
    Friend WithEvents cmbTYPE_DOC_PRED As ComboBox
    Friend WithEvents Label64 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents tbF2_R8_2 As TextBox
    Friend WithEvents chkF2_R9_1_2 As CheckBox
    Friend WithEvents chkF2_R9_1_1 As CheckBox
    Friend WithEvents Label58 As Label
    Friend WithEvents tbOS_USL As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents cmbRezerv As ComboBox
    Friend WithEvents TabNULL As TabPage
    ''' <summary>
    ''' This grid and GridPerevod use the library's GridView type instead of the DataGrid type held
    ''' in FGridZadol.
    ''' </summary>
    Friend WithEvents gridPartners As BCCAS.Data.GridView
    Friend WithEvents btnFillNAMEB_OFORM As Button
    Friend WithEvents PnlPerevod As Panel
    Friend WithEvents GridPerevod As BCCAS.Data.GridView
    ''' <summary>
    ''' Declaring each column as its own field lets code refer to a column directly, without looking
    ''' it up by name in GridPerevod.
    ''' </summary>
    Friend WithEvents PEREVOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REGNB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OFORM_PEREVOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents lbStar As Label
    Friend WithEvents lbPR_PS As Label
    Friend WithEvents btnDelPerevod As Button
    Friend WithEvents btnDownPerevod As Button
    Friend WithEvents btnUpPerevod As Button
    Friend WithEvents btnEditPerevod As Button
    Friend WithEvents btnAddPerevod As Button
    Friend WithEvents cmbO_CLOSE As ComboBox
    Friend WithEvents tbD_CLOSE As TextBox
    Friend WithEvents tbD_OFORM_PEREVOD As TextBox
    Friend WithEvents tbREGNB2 As TextBox
    Friend WithEvents mtbREGNB1 As MaskedTextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents btnSelectVID_USLUG As Button
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents LbForFocus_7 As Label
    Friend WithEvents lbForFocus8_3 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label75 As Label
End Class
