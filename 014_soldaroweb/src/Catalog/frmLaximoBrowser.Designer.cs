namespace soldaro.web.Catalog
{
	partial class frmLaximoBrowser
	{
		private System.ComponentModel.IContainer components = null;

		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmLaximoBrowser));
			this.tabPrimary = new DevExpress.XtraBars.Navigation.TabPane();
			this.tapCatalog = new DevExpress.XtraBars.Navigation.TabNavigationPage();
			this.lblCar = new DevExpress.XtraEditors.HyperlinkLabelControl();
			this.lnkSelect = new DevExpress.XtraEditors.HyperlinkLabelControl();
			this.splitContainerControl1 = new DevExpress.XtraEditors.SplitContainerControl();
			this.Categories = new vm.catalogservice.client.UnitCategoriesControl();
			this.DetailsList = new vm.catalogservice.client.DetailListControl();
			this.UnitList = new vm.catalogservice.client.UnitListControl();
			this.tapBasket = new DevExpress.XtraBars.Navigation.TabNavigationPage();
			this.splitContainerControl2 = new DevExpress.XtraEditors.SplitContainerControl();
			this.grdBasket = new DevExpress.XtraGrid.GridControl();
			this.grvBasket = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.colBrand = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colOEM = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colName = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colInOrder = new DevExpress.XtraGrid.Columns.GridColumn();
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
			this.barManager1 = new DevExpress.XtraBars.BarManager(this.components);
			this.toolBasket = new DevExpress.XtraBars.Bar();
			this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
			this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
			((System.ComponentModel.ISupportInitialize)(this.tabPrimary)).BeginInit();
			this.tabPrimary.SuspendLayout();
			this.tapCatalog.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).BeginInit();
			this.splitContainerControl1.Panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).BeginInit();
			this.splitContainerControl1.Panel2.SuspendLayout();
			this.splitContainerControl1.SuspendLayout();
			this.tapBasket.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl2.Panel1)).BeginInit();
			this.splitContainerControl2.Panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl2.Panel2)).BeginInit();
			this.splitContainerControl2.Panel2.SuspendLayout();
			this.splitContainerControl2.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.grdBasket)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.grvBasket)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.grdCrosses)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.gridView1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
			this.SuspendLayout();
			// 
			// tabPrimary
			// 
			this.tabPrimary.Controls.Add(this.tapCatalog);
			this.tabPrimary.Controls.Add(this.tapBasket);
			this.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabPrimary.Location = new System.Drawing.Point(0, 0);
			this.tabPrimary.Name = "tabPrimary";
			this.tabPrimary.Pages.AddRange(new DevExpress.XtraBars.Navigation.NavigationPageBase[] {
			this.tapCatalog,
			this.tapBasket});
			this.tabPrimary.RegularSize = new System.Drawing.Size(1417, 644);
			this.tabPrimary.SelectedPage = this.tapCatalog;
			this.tabPrimary.Size = new System.Drawing.Size(1417, 644);
			this.tabPrimary.TabIndex = 0;
			this.tabPrimary.Text = "tabPane1";
			// 
			// tapCatalog
			// 
			this.tapCatalog.Caption = "Каталог";
			this.tapCatalog.Controls.Add(this.lblCar);
			this.tapCatalog.Controls.Add(this.lnkSelect);
			this.tapCatalog.Controls.Add(this.splitContainerControl1);
			this.tapCatalog.Name = "tapCatalog";
			this.tapCatalog.Padding = new System.Windows.Forms.Padding(0, 24, 0, 0);
			this.tapCatalog.Size = new System.Drawing.Size(1417, 611);
			// 
			// lblCar
			// 
			this.lblCar.Location = new System.Drawing.Point(83, 5);
			this.lblCar.Name = "lblCar";
			this.lblCar.Size = new System.Drawing.Size(65, 13);
			this.lblCar.TabIndex = 2;
			this.lblCar.Text = "не выбран...";
			this.lblCar.Click += new System.EventHandler(this.lblCar_Click);
			// 
			// lnkSelect
			// 
			this.lnkSelect.Location = new System.Drawing.Point(12, 5);
			this.lnkSelect.Name = "lnkSelect";
			this.lnkSelect.Size = new System.Drawing.Size(65, 13);
			this.lnkSelect.TabIndex = 1;
			this.lnkSelect.Text = "Автомобиль:";
			this.lnkSelect.Click += new System.EventHandler(this.hyperlinkLabelControl1_Click);
			// 
			// splitContainerControl1
			// 
			this.splitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.splitContainerControl1.Location = new System.Drawing.Point(0, 24);
			this.splitContainerControl1.Name = "splitContainerControl1";
			this.splitContainerControl1.Panel1.Controls.Add(this.Categories);
			this.splitContainerControl1.Panel1.Text = "Panel1";
			this.splitContainerControl1.Panel2.Controls.Add(this.DetailsList);
			this.splitContainerControl1.Panel2.Controls.Add(this.UnitList);
			this.splitContainerControl1.Panel2.Text = "Panel2";
			this.splitContainerControl1.Size = new System.Drawing.Size(1417, 587);
			this.splitContainerControl1.SplitterPosition = 290;
			this.splitContainerControl1.TabIndex = 0;
			// 
			// Categories
			// 
			this.Categories.Dock = System.Windows.Forms.DockStyle.Fill;
			this.Categories.Location = new System.Drawing.Point(0, 0);
			this.Categories.Name = "Categories";
			this.Categories.Size = new System.Drawing.Size(290, 587);
			this.Categories.TabIndex = 0;
			this.Categories.Selected += new vm.catalogservice.client.UnitCategoriesControl.SelectedHandler(this.Categories_Selected);
			// 
			// DetailsList
			// 
			this.DetailsList.Dock = System.Windows.Forms.DockStyle.Fill;
			this.DetailsList.Location = new System.Drawing.Point(243, 0);
			this.DetailsList.Name = "DetailsList";
			this.DetailsList.Size = new System.Drawing.Size(874, 587);
			this.DetailsList.TabIndex = 1;
			this.DetailsList.Basket += new vm.catalogservice.client.DetailListControl.DetailtHandler(this.DetailsList_Basket);
			// 
			// UnitList
			// 
			this.UnitList.Appearance.BackColor = System.Drawing.SystemColors.Control;
			this.UnitList.Appearance.Options.UseBackColor = true;
			this.UnitList.Dock = System.Windows.Forms.DockStyle.Left;
			this.UnitList.Location = new System.Drawing.Point(0, 0);
			this.UnitList.Name = "UnitList";
			this.UnitList.Size = new System.Drawing.Size(243, 587);
			this.UnitList.TabIndex = 0;
			this.UnitList.Selected += new vm.catalogservice.client.UnitListControl.SelectedHandler(this.UnitList_Selected);
			this.UnitList.ShowIllustration += new vm.catalogservice.client.UnitListControl.SelectedHandler(this.UnitList_ShowIllustration);
			// 
			// tapBasket
			// 
			this.tapBasket.Caption = "Корзина";
			this.tapBasket.Controls.Add(this.splitContainerControl2);
			this.tapBasket.Controls.Add(this.barDockControlLeft);
			this.tapBasket.Controls.Add(this.barDockControlRight);
			this.tapBasket.Controls.Add(this.barDockControlBottom);
			this.tapBasket.Controls.Add(this.barDockControlTop);
			this.tapBasket.Name = "tapBasket";
			this.tapBasket.Padding = new System.Windows.Forms.Padding(6);
			this.tapBasket.Size = new System.Drawing.Size(1417, 611);
			// 
			// splitContainerControl2
			// 
			this.splitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.splitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None;
			this.splitContainerControl2.Location = new System.Drawing.Point(6, 30);
			this.splitContainerControl2.Name = "splitContainerControl2";
			this.splitContainerControl2.Panel1.Controls.Add(this.grdBasket);
			this.splitContainerControl2.Panel1.Text = "Panel1";
			this.splitContainerControl2.Panel2.Controls.Add(this.prgLoading);
			this.splitContainerControl2.Panel2.Controls.Add(this.grdCrosses);
			this.splitContainerControl2.Panel2.Text = "Panel2";
			this.splitContainerControl2.Size = new System.Drawing.Size(1405, 575);
			this.splitContainerControl2.SplitterPosition = 634;
			this.splitContainerControl2.TabIndex = 5;
			// 
			// grdBasket
			// 
			this.grdBasket.Dock = System.Windows.Forms.DockStyle.Fill;
			this.grdBasket.Location = new System.Drawing.Point(0, 0);
			this.grdBasket.MainView = this.grvBasket;
			this.grdBasket.Name = "grdBasket";
			this.grdBasket.Size = new System.Drawing.Size(634, 575);
			this.grdBasket.TabIndex = 0;
			this.grdBasket.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
			this.grvBasket});
			// 
			// grvBasket
			// 
			this.grvBasket.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
			this.colBrand,
			this.colOEM,
			this.colName,
			this.colInOrder});
			this.grvBasket.GridControl = this.grdBasket;
			this.grvBasket.Name = "grvBasket";
			this.grvBasket.OptionsBehavior.Editable = false;
			this.grvBasket.OptionsDetail.SmartDetailExpand = false;
			this.grvBasket.OptionsView.ShowDetailButtons = false;
			this.grvBasket.OptionsView.ShowGroupPanel = false;
			this.grvBasket.OptionsView.ShowIndicator = false;
			this.grvBasket.FocusedRowChanged += new DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventHandler(this.grvBasket_FocusedRowChanged);
			// 
			// colBrand
			// 
			this.colBrand.Caption = "Бренд";
			this.colBrand.FieldName = "Brand";
			this.colBrand.MaxWidth = 150;
			this.colBrand.Name = "colBrand";
			this.colBrand.Visible = true;
			this.colBrand.VisibleIndex = 0;
			this.colBrand.Width = 103;
			// 
			// colOEM
			// 
			this.colOEM.Caption = "OEM";
			this.colOEM.FieldName = "OEM";
			this.colOEM.MaxWidth = 150;
			this.colOEM.Name = "colOEM";
			this.colOEM.Visible = true;
			this.colOEM.VisibleIndex = 1;
			this.colOEM.Width = 105;
			// 
			// colName
			// 
			this.colName.Caption = "Наименование";
			this.colName.FieldName = "Name";
			this.colName.Name = "colName";
			this.colName.Visible = true;
			this.colName.VisibleIndex = 2;
			// 
			// colInOrder
			// 
			this.colInOrder.Caption = "В заказе";
			this.colInOrder.FieldName = "InOrder";
			this.colInOrder.MaxWidth = 50;
			this.colInOrder.Name = "colInOrder";
			this.colInOrder.Visible = true;
			this.colInOrder.VisibleIndex = 3;
			this.colInOrder.Width = 50;
			// 
			// prgLoading
			// 
			this.prgLoading.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.prgLoading.Appearance.BackColor = System.Drawing.Color.White;
			this.prgLoading.Appearance.Options.UseBackColor = true;
			this.prgLoading.AutoHeight = true;
			this.prgLoading.AutoWidth = true;
			this.prgLoading.Caption = "Поиск наличия...";
			this.prgLoading.Location = new System.Drawing.Point(295, 270);
			this.prgLoading.Name = "prgLoading";
			this.prgLoading.ShowDescription = false;
			this.prgLoading.Size = new System.Drawing.Size(169, 35);
			this.prgLoading.TabIndex = 3;
			this.prgLoading.Text = "progressPanel1";
			this.prgLoading.Visible = false;
			// 
			// grdCrosses
			// 
			this.grdCrosses.Dock = System.Windows.Forms.DockStyle.Fill;
			this.grdCrosses.Location = new System.Drawing.Point(0, 0);
			this.grdCrosses.MainView = this.gridView1;
			this.grdCrosses.MenuManager = this.barManager1;
			this.grdCrosses.Name = "grdCrosses";
			this.grdCrosses.Size = new System.Drawing.Size(761, 575);
			this.grdCrosses.TabIndex = 0;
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
			this.colPrice});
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
			// barManager1
			// 
			this.barManager1.AllowCustomization = false;
			this.barManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
			this.toolBasket});
			this.barManager1.DockControls.Add(this.barDockControlTop);
			this.barManager1.DockControls.Add(this.barDockControlBottom);
			this.barManager1.DockControls.Add(this.barDockControlLeft);
			this.barManager1.DockControls.Add(this.barDockControlRight);
			this.barManager1.Form = this.tapBasket;
			this.barManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
			this.btnDelete});
			this.barManager1.MaxItemId = 1;
			// 
			// toolBasket
			// 
			this.toolBasket.BarName = "Tools";
			this.toolBasket.DockCol = 0;
			this.toolBasket.DockRow = 0;
			this.toolBasket.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
			this.toolBasket.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
			new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete)});
			this.toolBasket.OptionsBar.UseWholeRow = true;
			this.toolBasket.Text = "Корзина";
			// 
			// btnDelete
			// 
			this.btnDelete.Caption = "Удалить";
			this.btnDelete.Id = 0;
			this.btnDelete.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("btnDelete.ImageOptions.SvgImage")));
			this.btnDelete.Name = "btnDelete";
			this.btnDelete.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
			// 
			// barDockControlTop
			// 
			this.barDockControlTop.CausesValidation = false;
			this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
			this.barDockControlTop.Location = new System.Drawing.Point(6, 6);
			this.barDockControlTop.Manager = this.barManager1;
			this.barDockControlTop.Size = new System.Drawing.Size(1405, 24);
			// 
			// barDockControlBottom
			// 
			this.barDockControlBottom.CausesValidation = false;
			this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.barDockControlBottom.Location = new System.Drawing.Point(6, 605);
			this.barDockControlBottom.Manager = this.barManager1;
			this.barDockControlBottom.Size = new System.Drawing.Size(1405, 0);
			// 
			// barDockControlLeft
			// 
			this.barDockControlLeft.CausesValidation = false;
			this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
			this.barDockControlLeft.Location = new System.Drawing.Point(6, 30);
			this.barDockControlLeft.Manager = this.barManager1;
			this.barDockControlLeft.Size = new System.Drawing.Size(0, 575);
			// 
			// barDockControlRight
			// 
			this.barDockControlRight.CausesValidation = false;
			this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
			this.barDockControlRight.Location = new System.Drawing.Point(1411, 30);
			this.barDockControlRight.Manager = this.barManager1;
			this.barDockControlRight.Size = new System.Drawing.Size(0, 575);
			// 
			// frmLaximoBrowser
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(1417, 644);
			this.Controls.Add(this.tabPrimary);
			this.IconOptions.ShowIcon = false;
			this.Name = "frmLaximoBrowser";
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Каталог запчастей на иномарки";
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmLaximoBrowser_FormClosing);
			((System.ComponentModel.ISupportInitialize)(this.tabPrimary)).EndInit();
			this.tabPrimary.ResumeLayout(false);
			this.tapCatalog.ResumeLayout(false);
			this.tapCatalog.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).EndInit();
			this.splitContainerControl1.Panel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).EndInit();
			this.splitContainerControl1.Panel2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).EndInit();
			this.splitContainerControl1.ResumeLayout(false);
			this.tapBasket.ResumeLayout(false);
			this.tapBasket.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl2.Panel1)).EndInit();
			this.splitContainerControl2.Panel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl2.Panel2)).EndInit();
			this.splitContainerControl2.Panel2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.splitContainerControl2)).EndInit();
			this.splitContainerControl2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.grdBasket)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.grvBasket)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.grdCrosses)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gridView1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
			this.ResumeLayout(false);

		}

		private DevExpress.XtraBars.Navigation.TabPane tabPrimary;
		private DevExpress.XtraBars.Navigation.TabNavigationPage tapCatalog;
		private DevExpress.XtraBars.Navigation.TabNavigationPage tapBasket;
		private DevExpress.XtraEditors.SplitContainerControl splitContainerControl1;
		private DevExpress.XtraEditors.HyperlinkLabelControl lnkSelect;
		private vm.catalogservice.client.UnitCategoriesControl Categories;
		private vm.catalogservice.client.UnitListControl UnitList;
		private vm.catalogservice.client.DetailListControl DetailsList;
		private DevExpress.XtraGrid.GridControl grdBasket;
		private DevExpress.XtraGrid.Views.Grid.GridView grvBasket;
		private DevExpress.XtraBars.BarDockControl barDockControlLeft;
		private DevExpress.XtraBars.BarManager barManager1;
		private DevExpress.XtraBars.Bar toolBasket;
		private DevExpress.XtraBars.BarButtonItem btnDelete;
		private DevExpress.XtraBars.BarDockControl barDockControlTop;
		private DevExpress.XtraBars.BarDockControl barDockControlBottom;
		private DevExpress.XtraBars.BarDockControl barDockControlRight;
		private DevExpress.XtraGrid.Columns.GridColumn colBrand;
		private DevExpress.XtraGrid.Columns.GridColumn colOEM;
		private DevExpress.XtraGrid.Columns.GridColumn colName;
		private DevExpress.XtraEditors.SplitContainerControl splitContainerControl2;
		private DevExpress.XtraGrid.GridControl grdCrosses;
		private DevExpress.XtraGrid.Views.Grid.GridView gridView1;
		private DevExpress.XtraGrid.Columns.GridColumn colCode;
		private DevExpress.XtraGrid.Columns.GridColumn tvBrand;
		private DevExpress.XtraGrid.Columns.GridColumn tvArt;
		private DevExpress.XtraGrid.Columns.GridColumn tvName;
		private DevExpress.XtraGrid.Columns.GridColumn tvCount;
		private DevExpress.XtraWaitForm.ProgressPanel prgLoading;
		private DevExpress.XtraGrid.Columns.GridColumn colPrice;
		private DevExpress.XtraGrid.Columns.GridColumn colInOrder;
		private DevExpress.XtraGrid.Columns.GridColumn coltotEnd;
		private DevExpress.XtraEditors.HyperlinkLabelControl lblCar;
	}
}
