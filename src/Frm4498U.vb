' Declares part of a Windows form class, with a counter, a flag and a year and month that belong
' to the class itself, plus references to a button and three combo boxes.
Imports BCCAS.Data
Imports Microsoft.SqlServer.Server
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ClosedXML.Excel
Imports ELSANOR.ClassReport
Imports BCCAS.ConstantsAbstract
Partial Public Class Frm4498U
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Shared fields hold one value for every instance of the form, so their values carry over when
    ''' the form is opened again.
    ''' </summary>
    Public Shared Count As Integer = 0
    Public Shared Priz_Color As Boolean = True
    Dim strS As String

    Public Shared Year As String
    Public Shared Month As String
    ''' <summary>
    ''' These references stay Nothing until they are assigned, so other code must check for Nothing
    ''' before using them.
    ''' </summary>
    Public Shared psbtnRunFilter As Button
    Public Shared psMonth As System.Windows.Forms.ComboBox
    Public Shared psYear As System.Windows.Forms.ComboBox
    Public Shared psDecade As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


#End Region

End Class
