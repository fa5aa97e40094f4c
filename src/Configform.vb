' Holds part of a DevExpress form class with four integer fields, a QCDataSet paired with its own
' BindingContext, and a public date; Option Strict Off lets this file use late binding and
' implicit narrowing conversions.
Option Strict Off

Imports System
Imports System.ServiceProcess
Imports System.Management
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports dotnetCHARTING.WinForms


Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    Dim OptPos2 As Integer
    Dim OptLine As Integer
    Dim OptPos1 As Integer
    Dim OptPos3 As Integer


    Private C_QCDataset As QCDataSet
    Private QCDataset_BindingContext As System.Windows.Forms.BindingContext

    Public MinMaxDatum As Date


End Class
