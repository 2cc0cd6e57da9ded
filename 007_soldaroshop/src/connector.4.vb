Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Soldaro.ExceedLib
Imports Soldaro.POS
Imports Soldaro.Store
Imports Soldaro.Tasks.Ext
Imports Soldaro.Wms.Ext
Imports GemBox.Spreadsheet
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Drawing.Printing
Imports Lordetra.Kladr
Imports Lordetra.Services
Imports Lordetra.Ui.Dialogs

Partial Public Class connector
    Inherits soldaro.pos.classEmptyJournal

End Class
