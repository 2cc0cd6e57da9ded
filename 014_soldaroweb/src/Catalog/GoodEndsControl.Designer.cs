namespace soldaro.web.Catalog
{
    partial class GoodEndsControl
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.prgLoading = new DevExpress.XtraWaitForm.ProgressPanel();
            this.grdCrosses = new DevExpress.XtraGrid.GridControl();
            this.gridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.tvBrand = new DevExpress.XtraGrid.Columns.GridColumn();
            this.tvArt = new DevExpress.XtraGrid.Columns.GridColumn();
            this.tvName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.tvCount = new DevExpress.XtraGrid.Columns.GridColumn();
            this.coltotEnd = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colHighlight = new DevExpress.XtraGrid.Columns.GridColumn();
            ((System.ComponentModel.ISupportInitialize)(this.grdCrosses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // prgLoading
            // 
            this.prgLoading.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.prgLoading.Appearance.BackColor = System.Drawing.Color.White;
            this.prgLoading.Appearance.Options.UseBackColor = true;
            this.prgLoading.AutoHeight = true;
            this.prgLoading.AutoWidth = true;
            this.prgLoading.Caption = "Поиск наличия...";
            this.prgLoading.Location = new System.Drawing.Point(451, 284);
            this.prgLoading.Name = "prgLoading";
            this.prgLoading.ShowDescription = false;
            this.prgLoading.Size = new System.Drawing.Size(169, 35);
            this.prgLoading.TabIndex = 5;
            this.prgLoading.Text = "progressPanel1";
            this.prgLoading.Visible = false;
            // 
            // grdCrosses
            // 
            this.grdCrosses.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grdCrosses.Location = new System.Drawing.Point(0, 0);
            this.grdCrosses.MainView = this.gridView1;
            this.grdCrosses.Name = "grdCrosses";
            this.grdCrosses.Size = new System.Drawing.Size(1171, 663);
            this.grdCrosses.TabIndex = 4;
            this.grdCrosses.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gridView1});
            // 
            // gridView1
            // 
            this.gridView1.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colCode,
            this.tvBrand,
            this.tvArt,
            this.tvName,
            this.tvCount,
            this.coltotEnd,
            this.colPrice,
            this.colHighlight});
            DevExpress.XtraGrid.GridFormatRule gridFormatRule1 = new DevExpress.XtraGrid.GridFormatRule();
            DevExpress.XtraEditors.FormatConditionRuleValue formatConditionRuleValue1 = new DevExpress.XtraEditors.FormatConditionRuleValue();
            formatConditionRuleValue1.Appearance.BackColor = System.Drawing.Color.Khaki;
            formatConditionRuleValue1.Appearance.Options.UseBackColor = true;
            formatConditionRuleValue1.Expression = "[Highlight] = True";
            gridFormatRule1.Name = "Format0";
            gridFormatRule1.Rule = formatConditionRuleValue1;
            this.gridView1.FormatRules.Add(gridFormatRule1);
            this.gridView1.GridControl = this.grdCrosses;
            this.gridView1.Name = "gridView1";
            this.gridView1.OptionsBehavior.Editable = false;
            this.gridView1.OptionsView.ShowGroupPanel = false;
            this.gridView1.OptionsView.ShowIndicator = false;
            this.gridView1.RowClick += new DevExpress.XtraGrid.Views.Grid.RowClickEventHandler(this.gridView1_RowClick);
            // 
            // colCode
            // 
            this.colCode.Caption = "Код";
            this.colCode.FieldName = "ID";
            this.colCode.MaxWidth = 60;
            this.colCode.Name = "colCode";
            this.colCode.Visible = true;
            this.colCode.VisibleIndex = 0;
            this.colCode.Width = 50;
            // 
            // tvBrand
            // 
            this.tvBrand.Caption = "Бренд";
            this.tvBrand.FieldName = "Brand";
            this.tvBrand.MaxWidth = 150;
            this.tvBrand.Name = "tvBrand";
            this.tvBrand.Visible = true;
            this.tvBrand.VisibleIndex = 1;
            // 
            // tvArt
            // 
            this.tvArt.Caption = "Артикул";
            this.tvArt.FieldName = "OEM";
            this.tvArt.MaxWidth = 150;
            this.tvArt.Name = "tvArt";
            this.tvArt.Visible = true;
            this.tvArt.VisibleIndex = 2;
            // 
            // tvName
            // 
            this.tvName.Caption = "Наименование";
            this.tvName.FieldName = "Name";
            this.tvName.Name = "tvName";
            this.tvName.Visible = true;
            this.tvName.VisibleIndex = 3;
            // 
            // tvCount
            // 
            this.tvCount.Caption = "Наличие";
            this.tvCount.DisplayFormat.FormatString = "N0";
            this.tvCount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.tvCount.FieldName = "Count";
            this.tvCount.MaxWidth = 70;
            this.tvCount.Name = "tvCount";
            this.tvCount.Visible = true;
            this.tvCount.VisibleIndex = 5;
            this.tvCount.Width = 70;
            // 
            // coltotEnd
            // 
            this.coltotEnd.Caption = "В сети";
            this.coltotEnd.FieldName = "TotalCount";
            this.coltotEnd.MaxWidth = 70;
            this.coltotEnd.Name = "coltotEnd";
            this.coltotEnd.Visible = true;
            this.coltotEnd.VisibleIndex = 6;
            this.coltotEnd.Width = 50;
            // 
            // colPrice
            // 
            this.colPrice.Caption = "Цена";
            this.colPrice.DisplayFormat.FormatString = "N2";
            this.colPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colPrice.FieldName = "Price";
            this.colPrice.MaxWidth = 70;
            this.colPrice.Name = "colPrice";
            this.colPrice.Visible = true;
            this.colPrice.VisibleIndex = 4;
            this.colPrice.Width = 70;
            // 
            // colHighlight
            // 
            this.colHighlight.Caption = "Highlight";
            this.colHighlight.FieldName = "Highlight";
            this.colHighlight.Name = "colHighlight";
            // 
            // GoodEndsControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.prgLoading);
            this.Controls.Add(this.grdCrosses);
            this.Name = "GoodEndsControl";
            this.Size = new System.Drawing.Size(1171, 663);
            ((System.ComponentModel.ISupportInitialize)(this.grdCrosses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraWaitForm.ProgressPanel prgLoading;
        private DevExpress.XtraGrid.GridControl grdCrosses;
        private DevExpress.XtraGrid.Views.Grid.GridView gridView1;
        private DevExpress.XtraGrid.Columns.GridColumn colCode;
        private DevExpress.XtraGrid.Columns.GridColumn tvBrand;
        private DevExpress.XtraGrid.Columns.GridColumn tvArt;
        private DevExpress.XtraGrid.Columns.GridColumn tvName;
        private DevExpress.XtraGrid.Columns.GridColumn tvCount;
        private DevExpress.XtraGrid.Columns.GridColumn coltotEnd;
        private DevExpress.XtraGrid.Columns.GridColumn colPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colHighlight;
    }
}
