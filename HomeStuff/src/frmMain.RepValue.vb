#Region " Option Statements "

Option Strict On
Option Explicit On 

#End Region

#Region " Imports statements "
Imports System
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Runtime.Remoting.Messaging
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports BraneRia
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' txtRepValue is the only Private declaration here, so unlike the Friend controls it can't be
    ''' reached from outside frmMain.
    ''' </summary>
    Private WithEvents txtRepValue As BraneRia.mnyTextBox

#End Region


End Class 'frmMain
