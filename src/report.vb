' Part of a DevExpress form class that builds its designer layout on construction, frees the
' designer component container on disposal, and holds state fields plus label, combo box, chart
' and navigation-bar item controls.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Set to False explicitly; the other fields take their type defaults.
    ''' </summary>
    Dim Loaded1 As Boolean = False
    Dim depotId As Long

    Dim Changed As Boolean

    Dim PieChartNr As Integer

    ''' <summary>
    ''' The designer-built controls exist only after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal, and may be Nothing when no
        ' components were registered.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls.
    ''' </summary>
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Chart1 As dotnetCHARTING.WinForms.Chart
    Friend WithEvents NavBarItem7 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem8 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem9 As DevExpress.XtraNavBar.NavBarItem
End Class
