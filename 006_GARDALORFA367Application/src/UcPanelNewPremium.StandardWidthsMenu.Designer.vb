Imports GARDALOR.FA367.Cache
Imports GARDALOR.FA367.CSV
Imports GARDALOR.FA367.Entities
Imports DevExpress.XtraGrid
Imports GARDALOR.FA367.DAL
Imports GARDALOR.FA367.ConfigData
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository

Partial Public Class ucPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

    Friend WithEvents StandardbreitenSetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Members"

#End Region

End Class
