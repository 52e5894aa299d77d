Partial Class dxZahlungsImport
    Inherits DevExpress.XtraEditors.XtraForm

End Class
