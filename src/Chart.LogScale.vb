' Toggling the check item flips the linear-chart setting, mirrors the choice onto the start form's
' checkbox, saves the configuration and redraws the chart.
Imports dotnetCHARTING.WinForms
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "


    Private Sub RepositoryItemCheckEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemCheckEdit2.EditValueChanged
        KeyClick()
        ' Chart_Linear is stored as the inverse of the check state, so a checked item sets it to
        ' False.
        Config.Chart_Linear = Not (sender.editvalue)
        Start.CheckEdit1.EditValue = sender.editvalue
        save_Configfile()
        Redraw_Chart()
        ResultClick()

    End Sub


    Private Sub BarEditItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEditItem6.ItemClick

    End Sub


#End Region

End Class
