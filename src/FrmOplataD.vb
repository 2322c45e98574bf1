' Declares the state of a Windows Forms form: integer identifiers, a parameterless Action
' delegate, an untyped object field and a component container.
Imports BCCAS.Data

Imports System
Imports System.Data.OleDb
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web.UI

Imports ELSANOR.MAIN

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form


#Region "Variables"

    Dim savePARTNER_ID As Integer

#End Region

    Private tbKKURS As Object
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds a System.Action, a delegate that takes no arguments and returns nothing.
    ''' </summary>
    Private _userOperation As Action
    Private _resident_id As Integer
    Private _opl_id As Integer
    Private _ps_id As Integer
    Private _vo_id As Integer
End Class
