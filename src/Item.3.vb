Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

End Class
