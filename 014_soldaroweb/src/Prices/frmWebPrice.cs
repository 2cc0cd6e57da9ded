/*
 * A modal dialog that edits one price level record (title, active and admin flags) and, for a
 * saved record, a table of sum and markup entries for each vendor. Edit stores the record and
 * fills the controls through LoadInfo. Clicking a vendor row sets _vendor, and loadgrid then
 * refills the right-hand grid with the entries for that price and vendor. Inserting, editing or
 * deleting an entry writes to the database at once, whether or not the dialog is later confirmed.
 */
using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraTab;
using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using Xceed.Grid;

namespace soldaro.web.Prices {
    public class frmWebPrice : XtraForm {
	/// <summary>
	/// Record under edit, set by Edit before LoadInfo runs; the entry queries and new entries take
	/// its ID.
	/// </summary>
	WebPrices			_price;

	/// <summary>
	/// Tag object for vendor rows; the first row loadvendors adds always has id 0 and comes ahead
	/// of the queried vendors.
	/// </summary>
	class VendorData {
	    public int			id;
	    public string		title;
	}
	/// <summary>
	/// Selected vendor; null until a vendor cell is clicked, and while it is null loadgrid empties
	/// and disables the entry grid.
	/// </summary>
	VendorData			_vendor;

	private Button btnOK;
	private Button btnCancel;
	private Label label1;
	private TextBox txtTitle;
	private CheckBox chkActive;
	private CheckBox chkAdmin;
	private ErrorProvider errProv;
	private XtraTabControl xtraTabControl1;
	private XtraTabPage tapMain;
	private XtraTabPage tapGrid;
	private SplitContainerControl splitContainerControl1;
	private GridControl grdVendors;
	private Column itmID;
	private Column itmTitle;
	private DataRow dataRow1;
	private DataCell celldataRow1column1;
	private DataCell celldataRow1column11;
	private ColumnManagerRow columnManagerRow2;
	private ColumnManagerCell cellcolumnManagerRow2column1;
	private ColumnManagerCell cellcolumnManagerRow2column11;
	private GridControl grdGrid;
	private DataRow dataRow2;
	private ColumnManagerRow columnManagerRow1;
	private Column itmSum;
	private Column itmDiscount;
	private DataCell celldataRow2column1;
	private DataCell celldataRow2column11;
	private ColumnManagerCell cellcolumnManagerRow1column1;
	private ColumnManagerCell cellcolumnManagerRow1column11;
	private InsertionRow insertionRow1;
	private InsertionCell cellinsertionRow1itmSum;
	private InsertionCell cellinsertionRow1itmDiscount;
	private DevExpress.XtraEditors.SvgImageBox svgImageBox1;
	System.ComponentModel.IContainer components = null;

	public frmWebPrice() {
	    InitializeComponent();
	}

	/// <summary>
	/// True only when btnOK_Click saved the record and set DialogResult to OK; the Cancel button
	/// and closing by Escape give false.
	/// </summary>
	public bool Edit(WebPrices price) {
	    _price = price;
	    LoadInfo();
	    return ShowDialog(soldaro.pos.Program.PrimaryWindow) == DialogResult.OK;
	}

	void LoadInfo() {
	    txtTitle.Text = _price.Title;
	    chkActive.Checked = _price.Active;
	    chkAdmin.Checked = _price.Admin;
	    // With ID 0 the flags cannot be changed, so they are saved exactly as loaded.
	    if (_price.ID == 0) {
		chkActive.Enabled = false;
		chkAdmin.Enabled = false;
	    }
	    // A new record has no entries and no price ID for them yet, so the entry tab is hidden.
	    if (!_price.IsNew) {
		loadvendors();
	    } else {
		tapGrid.PageVisible = false;
	    }
	}

	void loadvendors() {
	    // On success the fixed id 0 row is added first, then one row per vendor in name order; on
	    // failure nothing is added.
	    DB.Session.ExecuteReader("select * from dbo.web_pricesvendors order by venName", (e) => {
		if (e.IsOk) {
		    var r = grdVendors.DataRows.AddNew();
		    var m = new VendorData { id = 0, title = "Свои остатки" };
		    r.Tag = m;
		    r.Cells["itmID"].Value = m.id;
		    r.Cells["itmTitle"].Value = m.title;
		    r.EndEdit();
		    while (e.Read()) {
			var f = grdVendors.DataRows.AddNew();
			var t = new VendorData { id = (int)e["venID"], title = (string)e["venName"] };
			f.Tag = t;
			f.Cells["itmID"].Value = t.id;
			f.Cells["itmTitle"].Value = t.title;
			f.EndEdit();
		    }
		} else {
		    DB.ShowError();
		}
	    }, 60);
	}

	void loadgrid() {
	    // BeginInit/EndInit wrap the clear and refill so the grid is rebuilt as one update when
	    // the vendor changes.
	    if (_vendor != null) {
		grdGrid.Enabled = true;
		DB.Session.ExecuteReader(string.Format("select * from WebPricesEntry where [wpePrice] = {0} and [wpeVendor] = {1} order by [wpeSum]", _price.ID, _vendor.id), (e) => {
		    if (e.IsOk) {
			grdGrid.BeginInit();
			grdGrid.DataRows.Clear();
			while (e.Read()) {
			    var row = grdGrid.DataRows.AddNew();
			    var item = new WebPriceEntry(e);
			    row.Tag = item;
			    row.Cells["itmSum"].Value = item.Sum;
			    row.Cells["itmDiscount"].Value = item.Discount;
			    row.EndEdit();
			}
			grdGrid.EndInit();    
		    } else {
			DB.ShowError();
		    }
		}, 60); 
	    } else {
		grdGrid.DataRows.Clear();
		grdGrid.Enabled = false;
	    }
	}


	private void btnOK_Click(object sender, EventArgs e) {
	    bool error = false;
	    errProv.Clear();
	    // Fewer than 3 characters, counted before trimming, marks the field and keeps the dialog
	    // open.
	    if (txtTitle.TextLength < 3) {
		errProv.SetError(txtTitle, "Не указано наименование типа цена");
		error = true;
	    }
	    if (!error) {
		_price.Title = txtTitle.Text.Trim();
		_price.Active = chkActive.Checked;
		_price.Admin = chkAdmin.Checked;
		// A failed save shows the database error and leaves the dialog open for another try.
		if (_price.Save()) {
		    DialogResult = DialogResult.OK;
		    Close();
		} else {
		    DB.ShowError();
		}
	    }
	}

	/// <summary>
	/// The ID cell and the title cell both use this handler, so clicking either one selects the
	/// vendor.
	/// </summary>
	private void celldataRow1column1_Click(object sender, EventArgs e) {
	    var dc = (DataCell)sender;
	    var row = (DataRow)dc.ParentRow;
	    _vendor = (VendorData)row.Tag;
	    loadgrid();
	}

	/// <summary>
	/// Empty cells default to sum 0 and markup 10. The saved entry becomes the row tag that
	/// EditSum, EditDiscount and DelHandler cast and use.
	/// </summary>
	private void insertionRow1_RowInserted(object sender, RowInsertedEventArgs e) {
	    var row = e.DataRow;
	    if (row.Cells["itmSum"].Value == null) {
		row.Cells["itmSum"].Value = 0;
	    }
	    if (row.Cells["itmDiscount"].Value == null) {
		row.Cells["itmDiscount"].Value = 10;
	    }
	    decimal sum = (decimal)row.Cells["itmSum"].Value;
	    decimal dis = (decimal)row.Cells["itmDiscount"].Value;
	    var e1 = new WebPriceEntry(0) { PriceID = _price.ID, Vendor = _vendor.id };
	    e1.Sum		= (decimal)row.Cells["itmSum"].Value;
	    e1.Discount	= (decimal)row.Cells["itmDiscount"].Value;
	    if (e1.Save()) {
		row.Tag = e1;
	    } else {
		DB.ShowError();	// error
	    }
	}

	/// <summary>
	/// Runs when editing of a sum cell ends and saves that one entry at once.
	/// </summary>
	private void EditSum(object sender, EditLeftEventArgs e) {
	    Cell cl = (Cell)sender;
	    var r = (DataRow)cl.ParentRow;
	    var x = (WebPriceEntry)r.Tag;
	    x.Sum = (decimal)cl.Value;
	    if (!x.Save()) {
		DB.ShowError();	// error
	    }
	}

	/// <summary>
	/// Same as EditSum, for the markup column.
	/// </summary>
	private void EditDiscount(object sender, EditLeftEventArgs e) {
	    Cell cl = (Cell)sender;
	    var r = (DataRow)cl.ParentRow;
	    var x = (WebPriceEntry)r.Tag;
	    x.Discount = (decimal)cl.Value;
	    if (!x.Save()) {
		DB.ShowError();	// error
	    }
	}

	private void DelHandler(object sender, KeyEventArgs e) {
	    Cell c = (Cell)sender;
	    // Delete acts only outside edit mode, so inside an open cell the key edits text; the
	    // database row goes first, then the grid row.
	    if (!c.IsBeingEdited) {
		if (e.KeyCode == Keys.Delete) {
		    var t = (DataCell)sender;
		    var r = (DataRow)t.ParentRow;
		    WebPriceEntry v = (WebPriceEntry)r.Tag;
		    DB.Session.Execute(string.Format("delete from [dbo].[WebPricesEntry] where [wpeID] = {0}", v.ID), false, (SqlConnection)null);
		    r.Remove();
		}
	    }
	}

	protected override void Dispose(bool disposing) {
	    if (disposing && (components != null)) {
		components.Dispose();
	    }
	    base.Dispose(disposing);
	}

	/// <summary>
	/// Besides layout, this wires the vendor cell Click events, the EditLeft and KeyUp events of
	/// the entry cells, and RowInserted on the footer insertion row.
	/// </summary>
	private void InitializeComponent() {
	    this.components = new System.ComponentModel.Container();
	    System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmWebPrice));
	    this.btnOK = new System.Windows.Forms.Button();
	    this.btnCancel = new System.Windows.Forms.Button();
	    this.label1 = new System.Windows.Forms.Label();
	    this.txtTitle = new System.Windows.Forms.TextBox();
	    this.chkActive = new System.Windows.Forms.CheckBox();
	    this.chkAdmin = new System.Windows.Forms.CheckBox();
	    this.errProv = new System.Windows.Forms.ErrorProvider(this.components);
	    this.xtraTabControl1 = new DevExpress.XtraTab.XtraTabControl();
	    this.tapMain = new DevExpress.XtraTab.XtraTabPage();
	    this.svgImageBox1 = new DevExpress.XtraEditors.SvgImageBox();
	    this.tapGrid = new DevExpress.XtraTab.XtraTabPage();
	    this.splitContainerControl1 = new DevExpress.XtraEditors.SplitContainerControl();
	    this.grdVendors = new Xceed.Grid.GridControl();
	    this.itmID = new Xceed.Grid.Column();
	    this.itmTitle = new Xceed.Grid.Column();
	    this.dataRow1 = new Xceed.Grid.DataRow();
	    this.celldataRow1column1 = new Xceed.Grid.DataCell();
	    this.celldataRow1column11 = new Xceed.Grid.DataCell();
	    this.columnManagerRow2 = new Xceed.Grid.ColumnManagerRow();
	    this.cellcolumnManagerRow2column1 = new Xceed.Grid.ColumnManagerCell();
	    this.cellcolumnManagerRow2column11 = new Xceed.Grid.ColumnManagerCell();
	    this.grdGrid = new Xceed.Grid.GridControl();
	    this.itmSum = new Xceed.Grid.Column();
	    this.itmDiscount = new Xceed.Grid.Column();
	    this.dataRow2 = new Xceed.Grid.DataRow();
	    this.celldataRow2column1 = new Xceed.Grid.DataCell();
	    this.celldataRow2column11 = new Xceed.Grid.DataCell();
	    this.columnManagerRow1 = new Xceed.Grid.ColumnManagerRow();
	    this.cellcolumnManagerRow1column1 = new Xceed.Grid.ColumnManagerCell();
	    this.cellcolumnManagerRow1column11 = new Xceed.Grid.ColumnManagerCell();
	    this.insertionRow1 = new Xceed.Grid.InsertionRow();
	    this.cellinsertionRow1itmSum = new Xceed.Grid.InsertionCell();
	    this.cellinsertionRow1itmDiscount = new Xceed.Grid.InsertionCell();
	    ((System.ComponentModel.ISupportInitialize)(this.errProv)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.xtraTabControl1)).BeginInit();
	    this.xtraTabControl1.SuspendLayout();
	    this.tapMain.SuspendLayout();
	    ((System.ComponentModel.ISupportInitialize)(this.svgImageBox1)).BeginInit();
	    this.tapGrid.SuspendLayout();
	    ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).BeginInit();
	    this.splitContainerControl1.Panel1.SuspendLayout();
	    ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).BeginInit();
	    this.splitContainerControl1.Panel2.SuspendLayout();
	    this.splitContainerControl1.SuspendLayout();
	    ((System.ComponentModel.ISupportInitialize)(this.grdVendors)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.dataRow1)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow2)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.grdGrid)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.dataRow2)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).BeginInit();
	    ((System.ComponentModel.ISupportInitialize)(this.insertionRow1)).BeginInit();
	    this.SuspendLayout();
	    // 
	    // btnOK
	    // 
	    this.btnOK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
	    this.btnOK.Location = new System.Drawing.Point(626, 485);
	    this.btnOK.Name = "btnOK";
	    this.btnOK.Size = new System.Drawing.Size(75, 23);
	    this.btnOK.TabIndex = 0;
	    this.btnOK.Text = "OK";
	    this.btnOK.UseVisualStyleBackColor = true;
	    this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
	    // 
	    // btnCancel
	    // 
	    this.btnCancel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
	    this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
	    this.btnCancel.Location = new System.Drawing.Point(545, 485);
	    this.btnCancel.Name = "btnCancel";
	    this.btnCancel.Size = new System.Drawing.Size(75, 23);
	    this.btnCancel.TabIndex = 1;
	    this.btnCancel.Text = "Отмена";
	    this.btnCancel.UseVisualStyleBackColor = true;
	    // 
	    // label1
	    // 
	    this.label1.AutoSize = true;
	    this.label1.Location = new System.Drawing.Point(24, 23);
	    this.label1.Name = "label1";
	    this.label1.Size = new System.Drawing.Size(84, 13);
	    this.label1.TabIndex = 2;
	    this.label1.Text = "Наименование:";
	    // 
	    // txtTitle
	    // 
	    this.txtTitle.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
				| System.Windows.Forms.AnchorStyles.Right)));
	    this.txtTitle.Location = new System.Drawing.Point(114, 20);
	    this.txtTitle.MaxLength = 50;
	    this.txtTitle.Name = "txtTitle";
	    this.txtTitle.Size = new System.Drawing.Size(557, 21);
	    this.txtTitle.TabIndex = 3;
	    // 
	    // chkActive
	    // 
	    this.chkActive.AutoSize = true;
	    this.chkActive.Location = new System.Drawing.Point(114, 51);
	    this.chkActive.Name = "chkActive";
	    this.chkActive.Size = new System.Drawing.Size(77, 17);
	    this.chkActive.TabIndex = 4;
	    this.chkActive.Text = "Активный";
	    this.chkActive.UseVisualStyleBackColor = true;
	    // 
	    // chkAdmin
	    // 
	    this.chkAdmin.AutoSize = true;
	    this.chkAdmin.Location = new System.Drawing.Point(114, 75);
	    this.chkAdmin.Name = "chkAdmin";
	    this.chkAdmin.Size = new System.Drawing.Size(151, 17);
	    this.chkAdmin.TabIndex = 5;
	    this.chkAdmin.Text = "Только администраторы";
	    this.chkAdmin.UseVisualStyleBackColor = true;
	    // 
	    // errProv
	    // 
	    this.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink;
	    this.errProv.ContainerControl = this;
	    this.errProv.Icon = ((System.Drawing.Icon)(resources.GetObject("errProv.Icon")));
	    // 
	    // xtraTabControl1
	    // 
	    this.xtraTabControl1.Location = new System.Drawing.Point(12, 12);
	    this.xtraTabControl1.Name = "xtraTabControl1";
	    this.xtraTabControl1.SelectedTabPage = this.tapMain;
	    this.xtraTabControl1.Size = new System.Drawing.Size(689, 467);
	    this.xtraTabControl1.TabIndex = 6;
	    this.xtraTabControl1.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
        this.tapMain,
        this.tapGrid});
	    // 
	    // tapMain
	    // 
	    this.tapMain.Controls.Add(this.svgImageBox1);
	    this.tapMain.Controls.Add(this.label1);
	    this.tapMain.Controls.Add(this.chkAdmin);
	    this.tapMain.Controls.Add(this.txtTitle);
	    this.tapMain.Controls.Add(this.chkActive);
	    this.tapMain.Name = "tapMain";
	    this.tapMain.Size = new System.Drawing.Size(687, 442);
	    this.tapMain.Text = "Основное";
	    // 
	    // svgImageBox1
	    // 
	    this.svgImageBox1.Location = new System.Drawing.Point(406, 222);
	    this.svgImageBox1.Name = "svgImageBox1";
	    this.svgImageBox1.Size = new System.Drawing.Size(182, 88);
	    this.svgImageBox1.SvgImage = global::soldaro.web.Properties.Resources.bo_price;
	    this.svgImageBox1.TabIndex = 6;
	    this.svgImageBox1.Text = "svgImageBox1";
	    // 
	    // tapGrid
	    // 
	    this.tapGrid.Controls.Add(this.splitContainerControl1);
	    this.tapGrid.Name = "tapGrid";
	    this.tapGrid.Padding = new System.Windows.Forms.Padding(3);
	    this.tapGrid.Size = new System.Drawing.Size(687, 442);
	    this.tapGrid.Text = "Наценка";
	    // 
	    // splitContainerControl1
	    // 
	    this.splitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill;
	    this.splitContainerControl1.Location = new System.Drawing.Point(3, 3);
	    this.splitContainerControl1.Name = "splitContainerControl1";
	    // 
	    // splitContainerControl1.Panel1
	    // 
	    this.splitContainerControl1.Panel1.Controls.Add(this.grdVendors);
	    this.splitContainerControl1.Panel1.Text = "Panel1";
	    // 
	    // splitContainerControl1.Panel2
	    // 
	    this.splitContainerControl1.Panel2.Controls.Add(this.grdGrid);
	    this.splitContainerControl1.Panel2.Text = "Panel2";
	    this.splitContainerControl1.Size = new System.Drawing.Size(681, 436);
	    this.splitContainerControl1.SplitterPosition = 244;
	    this.splitContainerControl1.TabIndex = 0;
	    this.splitContainerControl1.Text = "splitContainerControl1";
	    // 
	    // grdVendors
	    // 
	    this.grdVendors.BorderStyle = System.Windows.Forms.BorderStyle.None;
	    this.grdVendors.Columns.Add(this.itmID);
	    this.grdVendors.Columns.Add(this.itmTitle);
	    this.grdVendors.DataRowTemplate = this.dataRow1;
	    this.grdVendors.Dock = System.Windows.Forms.DockStyle.Fill;
	    this.grdVendors.FixedHeaderRows.Add(this.columnManagerRow2);
	    this.grdVendors.GridLineColor = System.Drawing.Color.LightGray;
	    this.grdVendors.Location = new System.Drawing.Point(0, 0);
	    this.grdVendors.Name = "grdVendors";
	    this.grdVendors.ReadOnly = true;
	    this.grdVendors.RowSelectorPane.Visible = false;
	    this.grdVendors.Size = new System.Drawing.Size(244, 436);
	    this.grdVendors.TabIndex = 0;
	    this.grdVendors.Trimming = System.Drawing.StringTrimming.EllipsisCharacter;
	    // 
	    // itmID
	    // 
	    this.itmID.Title = "Рег. №";
	    this.itmID.VisibleIndex = 0;
	    this.itmID.Width = 53;
	    this.itmID.Initialize("itmID", typeof(int));
	    // 
	    // itmTitle
	    // 
	    this.itmTitle.Title = "Поставщик";
	    this.itmTitle.VisibleIndex = 1;
	    this.itmTitle.Width = 163;
	    this.itmTitle.Initialize("itmTitle", typeof(string));
	    // 
	    // dataRow1
	    // 
	    this.dataRow1.Cells.Add(this.celldataRow1column1);
	    this.dataRow1.Cells.Add(this.celldataRow1column11);
	    this.dataRow1.MinHeight = 21;
	    this.dataRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center;
	    // 
	    // celldataRow1column1
	    // 
	    this.celldataRow1column1.Click += new System.EventHandler(this.celldataRow1column1_Click);
	    this.celldataRow1column1.Initialize("itmID");
	    // 
	    // celldataRow1column11
	    // 
	    this.celldataRow1column11.Click += new System.EventHandler(this.celldataRow1column1_Click);
	    this.celldataRow1column11.Initialize("itmTitle");
	    // 
	    // columnManagerRow2
	    // 
	    this.columnManagerRow2.Cells.Add(this.cellcolumnManagerRow2column1);
	    this.columnManagerRow2.Cells.Add(this.cellcolumnManagerRow2column11);
	    this.cellcolumnManagerRow2column1.Initialize("itmID");
	    this.cellcolumnManagerRow2column11.Initialize("itmTitle");
	    // 
	    // grdGrid
	    // 
	    this.grdGrid.BorderStyle = System.Windows.Forms.BorderStyle.None;
	    this.grdGrid.Columns.Add(this.itmSum);
	    this.grdGrid.Columns.Add(this.itmDiscount);
	    this.grdGrid.DataRowTemplate = this.dataRow2;
	    this.grdGrid.Dock = System.Windows.Forms.DockStyle.Fill;
	    this.grdGrid.FixedHeaderRows.Add(this.columnManagerRow1);
	    this.grdGrid.FooterRows.Add(this.insertionRow1);
	    this.grdGrid.GridLineColor = System.Drawing.Color.LightGray;
	    this.grdGrid.Location = new System.Drawing.Point(0, 0);
	    this.grdGrid.Name = "grdGrid";
	    this.grdGrid.RowSelectorPane.Visible = false;
	    this.grdGrid.Size = new System.Drawing.Size(427, 436);
	    this.grdGrid.TabIndex = 1;
	    this.grdGrid.Trimming = System.Drawing.StringTrimming.EllipsisCharacter;
	    // 
	    // itmSum
	    // 
	    this.itmSum.FormatSpecifier = "n";
	    this.itmSum.Title = "Сумма";
	    this.itmSum.VisibleIndex = 0;
	    this.itmSum.Initialize("itmSum", typeof(decimal));
	    // 
	    // itmDiscount
	    // 
	    this.itmDiscount.FormatSpecifier = "n";
	    this.itmDiscount.Title = "Наценка";
	    this.itmDiscount.VisibleIndex = 1;
	    this.itmDiscount.Initialize("itmDiscount", typeof(decimal));
	    // 
	    // dataRow2
	    // 
	    this.dataRow2.Cells.Add(this.celldataRow2column1);
	    this.dataRow2.Cells.Add(this.celldataRow2column11);
	    this.dataRow2.MinHeight = 21;
	    this.dataRow2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center;
	    // 
	    // celldataRow2column1
	    // 
	    this.celldataRow2column1.EditLeft += new Xceed.Grid.EditLeftEventHandler(this.EditSum);
	    this.celldataRow2column1.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DelHandler);
	    this.celldataRow2column1.Initialize("itmSum");
	    // 
	    // celldataRow2column11
	    // 
	    this.celldataRow2column11.EditLeft += new Xceed.Grid.EditLeftEventHandler(this.EditDiscount);
	    this.celldataRow2column11.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DelHandler);
	    this.celldataRow2column11.Initialize("itmDiscount");
	    // 
	    // columnManagerRow1
	    // 
	    this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column1);
	    this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column11);
	    this.cellcolumnManagerRow1column1.Initialize("itmSum");
	    this.cellcolumnManagerRow1column11.Initialize("itmDiscount");
	    // 
	    // insertionRow1
	    // 
	    this.insertionRow1.BackColor = System.Drawing.Color.WhiteSmoke;
	    this.insertionRow1.Cells.Add(this.cellinsertionRow1itmSum);
	    this.insertionRow1.Cells.Add(this.cellinsertionRow1itmDiscount);
	    this.insertionRow1.MinHeight = 21;
	    this.insertionRow1.ReadOnly = false;
	    this.insertionRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center;
	    this.insertionRow1.RowInserted += new Xceed.Grid.RowInsertedEventHandler(this.insertionRow1_RowInserted);
	    // 
	    // cellinsertionRow1itmSum
	    // 
	    this.cellinsertionRow1itmSum.Initialize("itmSum");
	    // 
	    // cellinsertionRow1itmDiscount
	    // 
	    this.cellinsertionRow1itmDiscount.Initialize("itmDiscount");
	    // 
	    // frmWebPrice
	    // 
	    this.Appearance.Options.UseFont = true;
	    this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
	    this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
	    this.CancelButton = this.btnCancel;
	    this.ClientSize = new System.Drawing.Size(713, 520);
	    this.ControlBox = false;
	    this.Controls.Add(this.xtraTabControl1);
	    this.Controls.Add(this.btnCancel);
	    this.Controls.Add(this.btnOK);
	    this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
	    this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
	    this.IconOptions.ShowIcon = false;
	    this.MaximizeBox = false;
	    this.MinimizeBox = false;
	    this.Name = "frmWebPrice";
	    this.ShowInTaskbar = false;
	    this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
	    this.Text = "Уровень цен";
	    ((System.ComponentModel.ISupportInitialize)(this.errProv)).EndInit();
	    ((System.ComponentModel.ISupportInitialize)(this.xtraTabControl1)).EndInit();
	    this.xtraTabControl1.ResumeLayout(false);
	    this.tapMain.ResumeLayout(false);
	    this.tapMain.PerformLayout();
	    ((System.ComponentModel.ISupportInitialize)(this.svgImageBox1)).EndInit();
	    this.tapGrid.ResumeLayout(false);
	    ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).EndInit();
	    this.splitContainerControl1.Panel1.ResumeLayout(false);
	    ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).EndInit();
	    this.splitContainerControl1.Panel2.ResumeLayout(false);
	    ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).EndInit();
	    this.splitContainerControl1.ResumeLayout(false);
	    ((System.ComponentModel.ISupportInitialize)(this.grdVendors)).EndInit();
	    ((System.ComponentModel.ISupportInitialize)(this.dataRow1)).EndInit();
	    ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow2)).EndInit();
	    ((System.ComponentModel.ISupportInitialize)(this.grdGrid)).EndInit();
	    ((System.ComponentModel.ISupportInitialize)(this.dataRow2)).EndInit();
	    ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).EndInit();
	    ((System.ComponentModel.ISupportInitialize)(this.insertionRow1)).EndInit();
	    this.ResumeLayout(false);

	}
    }
}
