' Builds the Start form by clearing Navi, registering bonus skins, creating the designer controls
' and then calling Config.Init, and disposes the designer components container when the form is
' disposed.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports System.Data.Common
Imports System.Data.OleDb
Imports DevExpress.Charts.Designer
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        Navi = False
        ' Runs before InitializeComponent so the bonus skins are already registered when the
        ' controls are created.
        DevExpress.UserSkins.BonusSkins.Register() 'Оформление ленточных элементов
        InitializeComponent()
        ' Called after InitializeComponent, so the form's controls already exist.
        Config.Init()
    End Sub

    'Форма перекрывает метод Dispose для очистки списка компонентов
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If (components IsNot Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents QCDataSet As QC1x.QCDataSet
    Public WithEvents CurrenciesBindingSource As System.Windows.Forms.BindingSource
    Public WithEvents CurrenciesTableAdapter As QC1x.QCDataSetTableAdapters.CurrenciesTableAdapter
End Class
