/*
 * Dialog listing all price lists in a read-only grid, with buttons to close, to add a list, and to
 * ask the product server to reload its price lists. The grid is filled at construction and
 * refilled by loadprices after any successful add or edit. Each grid row keeps its wedID in Tag,
 * which the double-click handler reads to load that WebPrices record and open its editor.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using Xceed.Grid;
using Xceed.Grid.Editors;
using Xceed.Grid.Collections;
using Xceed.Grid.DataSources;
using taa.ui;
using DevExpress.XtraEditors;

namespace soldaro.web.Prices
{
    public class frmWebPrices : DevExpress.XtraEditors.XtraForm
    {
        private Xceed.Grid.GridControl grdItems;
        private Xceed.Grid.DataRow dataRowTemplate1;
        private Xceed.Grid.GroupByRow groupByRow1;
        private Xceed.Grid.ColumnManagerRow columnManagerRow1;
        private Xceed.Grid.Column itmID;
        private Xceed.Grid.Column itmTitle;
        private Xceed.Grid.Column itmAdmin;
        private Xceed.Grid.Column itmActive;
        private Xceed.Grid.DataCell celldataRowTemplate1column1;
        private Xceed.Grid.DataCell celldataRowTemplate1column11;
        private Xceed.Grid.DataCell celldataRowTemplate1column12;
        private Xceed.Grid.DataCell celldataRowTemplate1column13;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column1;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column11;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column12;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column13;
        private System.Windows.Forms.ToolStrip toolStrip1;
        private System.Windows.Forms.ToolStripButton btnClose;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripButton btnAdd;
        private System.Windows.Forms.ToolStripButton btnDelete;
        /// <summary>
        /// Column for the link count, which loadprices fills only when the count is positive; its
        /// cell has no double-click handler, so it does not open the editor.
        /// </summary>
        private Xceed.Grid.Column itmLinks;
        private Xceed.Grid.DataCell celldataRowTemplate1column14;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column14;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
            private System.Windows.Forms.ToolStripButton btnReload;
        private System.ComponentModel.IContainer components = null;
        public frmWebPrices()
        {
            InitializeComponent();
            loadprices();
        }
        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            // Passing -1 makes WebPrices start as a new, unsaved list.
            WebPrices web = new WebPrices(-1);
            if (web.Edit())
            {
                loadprices();
            }
        }
        private void loadprices()
        {
            // Rows come ordered by title, and each one carries a wedLinks count besides the
            // price-list columns.
            DB.Session.ExecuteReader("select * from dbo.web_priceslist order by [wedTitle]", delegate(soldaro.services.Session.ReaderArgs e)
            {
                if(e.IsOk)
                {
                    // BeginInit and EndInit bracket the clear-and-refill so the grid is rebuilt in
                    // one batch rather than updating after every row.
                    grdItems.BeginInit();
                    grdItems.DataRows.Clear();
                    while(e.Read())
                    {
                        var row = grdItems.DataRows.AddNew();
                        // The id is kept in Tag as well as in the visible cell, so editprice can
                        // find the record from whichever cell was double-clicked.
                        row.Tag = (int)e.get_Values("wedID");
                        row.Cells["itmID"].Value = (int)e.get_Values("wedID");
                        row.Cells["itmTitle"].Value =(string) e.get_Values("wedTitle");
                        row.Cells["itmActive"].Value = (bool)e.get_Values("wedActive");
                        row.Cells["itmAdmin"].Value = (bool)e.get_Values("wedAdmin");
                        var links = (int)e.get_Values("wedLinks");
                        // A zero count leaves the cell empty instead of showing 0.
                        if (links > 0)
                        {
                            row.Cells["itmLinks"].Value = links;
                        }
                        row.EndEdit();
                    }
                    grdItems.EndInit();
                }
            });
        }
        private void editprice(object sender, EventArgs e)
        {
            // The sender is the data cell wired to DoubleClick in InitializeComponent; its parent
            // row's Tag holds the wedID.
            int id = ((int)((Xceed.Grid.Cell)sender).ParentRow.Tag);
            WebPrices pr = new WebPrices(id);
            if (pr.Edit())
            {
                loadprices();
            }
        }     

        private void btnReload_Click(object sender, EventArgs e)
        {
            // Only the remote reload happens here; the local grid is not refreshed.
            soldaro.web.PServer.ReloadPrices();
            UI.Alert("Прайс-листы на продуктовом сервере перезагружены", (Form)null);
        }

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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmWebPrices));
            this.grdItems = new Xceed.Grid.GridControl();
            this.itmID = new Xceed.Grid.Column();
            this.itmTitle = new Xceed.Grid.Column();
            this.itmAdmin = new Xceed.Grid.Column();
            this.itmActive = new Xceed.Grid.Column();
            this.itmLinks = new Xceed.Grid.Column();
            this.dataRowTemplate1 = new Xceed.Grid.DataRow();
            this.celldataRowTemplate1column1 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column11 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column12 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column13 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column14 = new Xceed.Grid.DataCell();
            this.groupByRow1 = new Xceed.Grid.GroupByRow();
            this.columnManagerRow1 = new Xceed.Grid.ColumnManagerRow();
            this.cellcolumnManagerRow1column1 = new Xceed.Grid.ColumnManagerCell();
            this.cellcolumnManagerRow1column11 = new Xceed.Grid.ColumnManagerCell();
            this.cellcolumnManagerRow1column12 = new Xceed.Grid.ColumnManagerCell();
            this.cellcolumnManagerRow1column13 = new Xceed.Grid.ColumnManagerCell();
            this.cellcolumnManagerRow1column14 = new Xceed.Grid.ColumnManagerCell();
            this.toolStrip1 = new System.Windows.Forms.ToolStrip();
            this.btnClose = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.btnAdd = new System.Windows.Forms.ToolStripButton();
            this.btnDelete = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.btnReload = new System.Windows.Forms.ToolStripButton();
            ((System.ComponentModel.ISupportInitialize)(this.grdItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataRowTemplate1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).BeginInit();
            this.toolStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // grdItems
            // 
            this.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.grdItems.Columns.Add(this.itmID);
            this.grdItems.Columns.Add(this.itmTitle);
            this.grdItems.Columns.Add(this.itmAdmin);
            this.grdItems.Columns.Add(this.itmActive);
            this.grdItems.Columns.Add(this.itmLinks);
            this.grdItems.DataRowTemplate = this.dataRowTemplate1;
            this.grdItems.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grdItems.FixedHeaderRows.Add(this.groupByRow1);
            this.grdItems.FixedHeaderRows.Add(this.columnManagerRow1);
            this.grdItems.GridLineColor = System.Drawing.Color.LightGray;
            this.grdItems.Location = new System.Drawing.Point(3, 28);
            this.grdItems.Name = "grdItems";
            this.grdItems.ReadOnly = true;
            this.grdItems.RowSelectorPane.Visible = false;
            this.grdItems.Size = new System.Drawing.Size(589, 438);
            this.grdItems.TabIndex = 0;
            this.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter;
            // 
            // itmID
            // 
            this.itmID.Title = "Рег. №";
            this.itmID.VisibleIndex = 0;
            this.itmID.Width = 54;
            this.itmID.Initialize("itmID", typeof(int));
            // 
            // itmTitle
            // 
            this.itmTitle.Title = "Наименование";
            this.itmTitle.VisibleIndex = 1;
            this.itmTitle.Width = 296;
            this.itmTitle.Initialize("itmTitle", typeof(string));
            // 
            // itmAdmin
            // 
            this.itmAdmin.Title = "Только администратор";
            this.itmAdmin.VisibleIndex = 3;
            this.itmAdmin.Width = 51;
            this.itmAdmin.Initialize("itmAdmin", typeof(bool));
            // 
            // itmActive
            // 
            this.itmActive.Title = "Активный";
            this.itmActive.VisibleIndex = 2;
            this.itmActive.Width = 52;
            this.itmActive.Initialize("itmActive", typeof(bool));
            // 
            // itmLinks
            // 
            this.itmLinks.Title = "Ссылок";
            this.itmLinks.VisibleIndex = 4;
            this.itmLinks.Initialize("itmLinks", typeof(int));
            // 
            // dataRowTemplate1
            // 
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column1);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column11);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column12);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column13);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column14);
            this.dataRowTemplate1.MinHeight = 21;
            this.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center;
            this.celldataRowTemplate1column1.DoubleClick += new System.EventHandler(this.editprice);
            this.celldataRowTemplate1column1.Initialize("itmID");
            this.celldataRowTemplate1column11.DoubleClick += new System.EventHandler(this.editprice);
            this.celldataRowTemplate1column11.Initialize("itmTitle");
            this.celldataRowTemplate1column12.DoubleClick += new System.EventHandler(this.editprice);
            this.celldataRowTemplate1column12.Initialize("itmAdmin");
            this.celldataRowTemplate1column13.DoubleClick += new System.EventHandler(this.editprice);
            this.celldataRowTemplate1column13.Initialize("itmActive");
            this.celldataRowTemplate1column14.Initialize("itmLinks");
            // 
            // groupByRow1
            // 
            this.groupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю";
            // 
            // columnManagerRow1
            // 
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column1);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column11);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column12);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column13);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column14);
            this.cellcolumnManagerRow1column1.Initialize("itmID");
            this.cellcolumnManagerRow1column11.Initialize("itmTitle");
            this.cellcolumnManagerRow1column12.Initialize("itmAdmin");
            this.cellcolumnManagerRow1column13.Initialize("itmActive");
            this.cellcolumnManagerRow1column14.Initialize("itmLinks");
            // 
            // toolStrip1
            // 
            this.toolStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.btnClose,
            this.toolStripSeparator1,
            this.btnAdd,
            this.btnDelete,
            this.toolStripSeparator2,
            this.btnReload});
            this.toolStrip1.Location = new System.Drawing.Point(3, 3);
            this.toolStrip1.Name = "toolStrip1";
            this.toolStrip1.Size = new System.Drawing.Size(589, 25);
            this.toolStrip1.TabIndex = 1;
            this.toolStrip1.Text = "toolStrip1";
            // 
            // btnClose
            // 
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(57, 22);
            this.btnClose.Text = "Закрыть";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // btnAdd
            // 
            this.btnAdd.Image = ((System.Drawing.Image)(resources.GetObject("btnAdd.Image")));
            this.btnAdd.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(79, 22);
            this.btnAdd.Text = "Добавить";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Image = ((System.Drawing.Image)(resources.GetObject("btnDelete.Image")));
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(71, 22);
            this.btnDelete.Text = "Удалить";
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(6, 25);
            // 
            // btnReload
            // 
            this.btnReload.Image = ((System.Drawing.Image)(resources.GetObject("btnReload.Image")));
            this.btnReload.Name = "btnReload";
            this.btnReload.Size = new System.Drawing.Size(107, 22);
            this.btnReload.Text = "Перезагрузить";
            this.btnReload.ToolTipText = "Перезагрузить прайс-листы на продуктовом сервере";
            this.btnReload.Click += new System.EventHandler(this.btnReload_Click);
            // 
            // frmWebPrices
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(595, 469);
            this.ControlBox = false;
            this.Controls.Add(this.grdItems);
            this.Controls.Add(this.toolStrip1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmWebPrices";
            this.Padding = new System.Windows.Forms.Padding(3);
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Уровни цен";
            ((System.ComponentModel.ISupportInitialize)(this.grdItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataRowTemplate1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).EndInit();
            this.toolStrip1.ResumeLayout(false);
            this.toolStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
