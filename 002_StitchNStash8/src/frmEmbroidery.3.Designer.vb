Partial Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

End Class
