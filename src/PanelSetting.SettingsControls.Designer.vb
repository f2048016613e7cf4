Imports DevExpress.XtraCharts
Imports DevExpress.XtraPivotGrid

Partial Class PanelSetting
    Inherits iGuide._base

    Friend WithEvents lblRowsVisible As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboRowsVisible As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblPanelRowsReturned As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboRowsReturned As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblDataSource As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaption As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPanelCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPanelName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPanelName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDataSource As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents lblStyle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboStyle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboChart As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblLoadTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDashboardSettings As DevExpress.XtraBars.Bar
    Friend WithEvents btnNew As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnSave As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnUndo As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnRefresh As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lblHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboChartHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboFormatSeries1AxisX As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblFormatChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboFormatSeries1AxisY As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblFieldNameChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblZoom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboChartZoom As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboFieldNameSeries1AxisY As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTitleChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAxisY As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboChartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaptionSeries1AxisY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAxisX As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDisplayTitleChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaptionSeries1AxisX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboFieldNameSeries1AxisX As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboChartColor As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkChartLegend As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDisplayTitleSeries1AxisX As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDisplayTitleSeries1AxisY As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblDescription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
End Class
