Imports dotnetCHARTING.WinForms

Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Drawing mode: 0 off, above 0 each click on the chart adds a point to the newest custom
    ''' series.
    ''' </summary>
    Private Zeiger As Integer

    ''' <summary>
    ''' Must be called before the form loads: Load reads the dataset and binding context stored
    ''' here.
    ''' </summary>
    Public Sub SetData1(ByVal bmb As BindingContext, ByVal data As DataSet)
        QCDataset_BindingContext = bmb
        C_QCDataset = data
    End Sub

    Private Sub Chart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        Me.BindingContext = QCDataset_BindingContext
        ' The benchmark lookup lists the main window's securities.
        QCviewBindingSource.DataSource = C_QCDataset
        DepotsBindingSource.DataSource = C_QCDataset

        customSeriesList = New SeriesCollection
        customSeriescollection = New SeriesCollection

        RepositoryItemComboBox1.Items.Clear()
        For i = 0 To TimeRange
            RepositoryItemComboBox1.Items.Add(q(495 + i))
        Next
        BarEditItem3.EditValue = q(495 + Config.Chart_Range)
        BarEditItem1.EditValue = Config.Chart_Start
        BarEditItem2.EditValue = Config.Chart_End
        BarEditItem6.EditValue = Not Config.Chart_Linear

        ' BarSubItem1_CloseUp reads the indicators back from these Down states.
        BarButtonItem1.Down = Config.Chart_MA5
        BarButtonItem2.Down = Config.Chart_MA38
        BarButtonItem21.Down = Config.Chart_MA90
        BarButtonItem3.Down = Config.Chart_MA200
        BarButtonItem4.Down = Config.Chart_Volume
        BarButtonItem6.Down = Config.Chart_Trans
        BarButtonItem11.Down = Config.Chart_Momentum
        BarButtonItem12.Down = Config.Chart_BB
        BarButtonItem13.Down = Config.Chart_slsb
        BarButtonItem19.Down = Config.Chart_Aroon
        BarButtonItem15.Down = (Config.Chart_Type = 0)
        BarButtonItem16.Down = (Config.Chart_Type = 1)
        BarButtonItem17.Down = (Config.Chart_Type = 2)
        BarButtonItem18.Down = (Config.Chart_Type = 3)
        RepositoryItemGridLookUpEdit1.Buttons(1).Enabled = False
        SimpleButton3.Enabled = False

        ' Chart_ResizeEnd stores the window's place; 0 means never stored.
        If Config.Chart_Width > 0 And Config.Chart_Height > 0 Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Width = Config.Chart_Width
            Me.Height = Config.Chart_Height
            Me.Left = Config.Chart_Left
            Me.Top = Config.Chart_Top
        End If

        Charting(Start.GridView1.GetFocusedRowCellValue("ID"), Config.Chart_Range, True)
    End Sub

    ''' <summary>
    ''' Shows the drawing mode: a cross-hair over the chart and the stop button while drawing.
    ''' </summary>
    Private Sub setZeiger()
        If Zeiger > 0 Then
            CURS = Cursors.Cross
        Else
            CURS = Cursors.Default
        End If
        Chart1.Cursor = CURS
        SimpleButton1.Enabled = (Zeiger > 0)
    End Sub

End Class
