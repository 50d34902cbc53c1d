Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Ergaleia_ElleDor As DevExpress.XtraBars.Ribbon.RibbonPage

End Class
