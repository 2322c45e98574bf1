' Declares the fields of a Windows Forms dialog for one part of a partial class: controls for
' choosing a month and year, a date range or an entry from a combo box, text and combo boxes for
' names, positions, codes, phone, e-mail and a date, folder and file-name fields for output, and
' the buttons that start, print or close. The form itself holds no logic here. Each control field
' is declared WithEvents, so any method of the class with a Handles clause naming it receives that
' control's events.
Imports System.Windows.Forms
Imports BCCAS.Data
Imports System.Xml.XPath


Partial Public Class Frm664
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Private per-instance strings. In a multi-name Dim, the single As String clause types all
    ''' three variables, and each starts as Nothing until assigned.
    ''' </summary>
    Dim sYear, sMonth, sDay As String
    ''' <summary>
    ''' Shared, so only one copy exists for all instances of the form. Other code can read both
    ''' values through the class name without holding a form, and the values stay after the form
    ''' closes until they are reassigned. Both names are String because of the single As clause.
    ''' </summary>
    Public Shared MonthForRep, YearForRep As String
    ''' <summary>
    ''' Friend makes each control visible to other code in the same assembly. Assigning a new
    ''' control to a WithEvents field detaches its Handles methods from the old control and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents btnCalcDop As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATA As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The three radio buttons rbtnDec, rbtnMon and rbtnPeriod sit next to the group boxes grDec,
    ''' grMon and grbPeriod, whose names match theirs.
    ''' </summary>
    Friend WithEvents rbtnDec As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMon As System.Windows.Forms.RadioButton
    Friend WithEvents grDec As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDec As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents tbID_OTPRAVITEL As System.Windows.Forms.TextBox
    Friend WithEvents tbID_POLUCHATEL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ToolTip component shows hint text for any control it is given text for.
    ''' </summary>
    Friend WithEvents ToolTip664 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents tbFileNameES As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents tbBIK_POLUCHATEL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOL_BOSS As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOL_ISPOLNITEL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOL_ACC As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIO_ACC As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbBIK_OTPRAVITEL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents tbFTX As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTUName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTUCode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPTK_PCD As System.Windows.Forms.CheckBox
    Friend WithEvents grbXML As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelXMLPath As System.Windows.Forms.Button
    Friend WithEvents tbPathXML_CB As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents tbFileNameXML_CB As System.Windows.Forms.TextBox
    Friend WithEvents chkXML_CB As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The panel is shown only when it is added to the status bar's Panels collection and
    ''' ShowPanels is on.
    ''' </summary>
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents rbtnPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents grbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_PO As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_C As System.Windows.Forms.Button
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents btnPeriodSelect As System.Windows.Forms.Button
    ''' <summary>
    ''' Another shared string, with the same lifetime and access as MonthForRep and YearForRep.
    ''' </summary>
    Public Shared PrizNullOtchetForRep As String
    ''' <summary>
    ''' Container for the non-visual components, so they can be disposed together with the form. It
    ''' is Nothing until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIO_ISPOLNITEL As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDATA As System.Windows.Forms.TextBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cmbFIO_BOSS As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnFillRest As System.Windows.Forms.Button
    ''' <summary>
    ''' There are two separate folder dialogs, and each keeps its own SelectedPath, so choosing a
    ''' folder in one leaves the other's last choice unchanged.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tbE_MAIL As System.Windows.Forms.TextBox
    Friend WithEvents btnViewTelex As System.Windows.Forms.Button
    Friend WithEvents FBDToExport As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents grMon As System.Windows.Forms.GroupBox

End Class
