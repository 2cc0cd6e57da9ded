/*
 * Shows a read-only grid of a client's account entries, loaded by the stored procedure
 * dbo.web_WalletIO. ShowIO or ShowWallet stores the client id, loads the rows, and opens the form
 * as a non-modal MDI child of the primary window. The refresh button reloads with the same id.
 * fillItems rebuilds the grid from scratch on each load, and when the query fails it shows the
 * session's last exception instead.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using taa.ui;
using Xceed.Grid;
using soldaro.services;
using DevExpress.XtraEditors;

namespace soldaro.web.Wallet
{
    public class frmWalletIO : XtraForm
    {
        public frmWalletIO()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Set by ShowIO before the first load; it stays 0 until then.
        /// </summary>
        private int _client = 0;

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnRefresh_Click(object sender, EventArgs e)
        {
            loadItems();
        }

        public void ShowIO(int client)
        {
            _client = client;
            loadItems();

            this.MdiParent = UI.PrimaryWindow;
            this.Show();
        }

        /// <summary>
        /// Creates a new window on every call, so earlier windows for the same client stay open.
        /// </summary>
        public static void ShowWallet(int client)
        {
            frmWalletIO w = new frmWalletIO();
            w.ShowIO(client);
        }

        private void loadItems()
        {
            // fillItems receives the reader; the client id is an int and is formatted into the
            // command text.
            DB.Session.ExecuteReader(string.Format("exec dbo.web_WalletIO {0}", _client), fillItems, 60);
        }

        private void fillItems(Session.ReaderArgs e)
        {
            if (e.IsOk)
            {
                // BeginInit and EndInit bracket the bulk refill, and Clear makes each refresh
                // replace the rows instead of appending to them.
                grdItems.BeginInit();
                grdItems.DataRows.Clear();

                while (e.Read())
                {
                    Xceed.Grid.DataRow r = grdItems.DataRows.AddNew();

                    // The Tag holds the entry id; the cell keys itmID, itmDate, itmSum and itmDesc
                    // must match the columns created in InitializeComponent.
                    r.Tag = (int)e.Values["wepID"];
                    r.Cells["itmID"].Value = (int)e.Values["wepID"];
                    r.Cells["itmDate"].Value = (DateTime)e.Values["wepDate"];
                    r.Cells["itmSum"].Value = (decimal)e.Values["wepSum"];
                    r.Cells["itmDesc"].Value = (string)e.Values["wepDescription"];

                    // Commits the new row before the next one is added.
                    r.EndEdit();
                }

                grdItems.EndInit();
            }
            else
                DB.ShowError();
        }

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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmWalletIO));
            this.toolStrip1 = new System.Windows.Forms.ToolStrip();
            this.btnClose = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.btnRefresh = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.grdItems = new Xceed.Grid.GridControl();
            this.itmID = new Xceed.Grid.Column();
            this.itmDate = new Xceed.Grid.Column();
            this.itmSum = new Xceed.Grid.Column();
            this.itmDesc = new Xceed.Grid.Column();
            this.dataRowTemplate1 = new Xceed.Grid.DataRow();
            this.celldataRowTemplate1column1 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column11 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column12 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column13 = new Xceed.Grid.DataCell();
            this.groupByRow1 = new Xceed.Grid.GroupByRow();
            this.columnManagerRow1 = new Xceed.Grid.ColumnManagerRow();
            this.cellcolumnManagerRow1column1 = new Xceed.Grid.ColumnManagerCell();
            this.cellcolumnManagerRow1column11 = new Xceed.Grid.ColumnManagerCell();
            this.cellcolumnManagerRow1column12 = new Xceed.Grid.ColumnManagerCell();
            this.cellcolumnManagerRow1column13 = new Xceed.Grid.ColumnManagerCell();
            this.toolStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataRowTemplate1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).BeginInit();
            this.SuspendLayout();
            // 
            // toolStrip1
            // 
            this.toolStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.btnClose,
            this.toolStripSeparator1,
            this.btnRefresh,
            this.toolStripSeparator2});
            this.toolStrip1.Location = new System.Drawing.Point(3, 3);
            this.toolStrip1.Name = "toolStrip1";
            this.toolStrip1.Size = new System.Drawing.Size(997, 25);
            this.toolStrip1.TabIndex = 0;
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
            // btnRefresh
            // 
            this.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.btnRefresh.Image = ((System.Drawing.Image)(resources.GetObject("btnRefresh.Image")));
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.Size = new System.Drawing.Size(23, 22);
            this.btnRefresh.Text = "Обновить";
            this.btnRefresh.Click += new System.EventHandler(this.btnRefresh_Click);
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(6, 25);
            // 
            // grdItems
            // 
            this.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.grdItems.Columns.Add(this.itmID);
            this.grdItems.Columns.Add(this.itmDate);
            this.grdItems.Columns.Add(this.itmSum);
            this.grdItems.Columns.Add(this.itmDesc);
            this.grdItems.DataRowTemplate = this.dataRowTemplate1;
            this.grdItems.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grdItems.FixedHeaderRows.Add(this.groupByRow1);
            this.grdItems.FixedHeaderRows.Add(this.columnManagerRow1);
            this.grdItems.GridLineColor = System.Drawing.Color.LightGray;
            this.grdItems.Location = new System.Drawing.Point(3, 28);
            this.grdItems.Name = "grdItems";
            this.grdItems.ReadOnly = true;
            this.grdItems.RowSelectorPane.Visible = false;
            this.grdItems.Size = new System.Drawing.Size(997, 610);
            this.grdItems.TabIndex = 1;
            // 
            // itmID
            // 
            this.itmID.SortDirection = Xceed.Grid.SortDirection.Ascending;
            this.itmID.Title = "Рег. №";
            this.itmID.VisibleIndex = 0;
            this.itmID.Width = 61;
            this.itmID.Initialize("itmID", typeof(int));
            // 
            // itmDate
            // 
            this.itmDate.Title = "Дата";
            this.itmDate.VisibleIndex = 1;
            this.itmDate.Initialize("itmDate", typeof(System.DateTime));
            // 
            // itmSum
            // 
            this.itmSum.FormatSpecifier = "n";
            this.itmSum.Title = "Сумма";
            this.itmSum.VisibleIndex = 2;
            this.itmSum.Width = 82;
            this.itmSum.Initialize("itmSum", typeof(decimal));
            // 
            // itmDesc
            // 
            this.itmDesc.Title = "Описание";
            this.itmDesc.VisibleIndex = 3;
            this.itmDesc.Width = 483;
            this.itmDesc.Initialize("itmDesc", typeof(string));
            // 
            // dataRowTemplate1
            // 
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column1);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column11);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column12);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column13);
            this.dataRowTemplate1.MinHeight = 21;
            this.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center;
            this.celldataRowTemplate1column1.Initialize("itmID");
            this.celldataRowTemplate1column11.Initialize("itmDate");
            this.celldataRowTemplate1column12.Initialize("itmSum");
            this.celldataRowTemplate1column13.Initialize("itmDesc");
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
            this.cellcolumnManagerRow1column1.Initialize("itmID");
            this.cellcolumnManagerRow1column11.Initialize("itmDate");
            this.cellcolumnManagerRow1column12.Initialize("itmSum");
            this.cellcolumnManagerRow1column13.Initialize("itmDesc");
            // 
            // frmWalletIO
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1003, 641);
            this.Controls.Add(this.grdItems);
            this.Controls.Add(this.toolStrip1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            this.Name = "frmWalletIO";
            this.Padding = new System.Windows.Forms.Padding(3);
            this.Text = "Движение по счету";
            this.toolStrip1.ResumeLayout(false);
            this.toolStrip1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grdItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataRowTemplate1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.columnManagerRow1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.ToolStrip toolStrip1;
        private System.Windows.Forms.ToolStripButton btnClose;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripButton btnRefresh;
        private Xceed.Grid.GridControl grdItems;
        private Xceed.Grid.Column itmID;
        private Xceed.Grid.Column itmDate;
        private Xceed.Grid.Column itmSum;
        private Xceed.Grid.Column itmDesc;
        private Xceed.Grid.DataRow dataRowTemplate1;
        private Xceed.Grid.DataCell celldataRowTemplate1column1;
        private Xceed.Grid.DataCell celldataRowTemplate1column11;
        private Xceed.Grid.DataCell celldataRowTemplate1column12;
        private Xceed.Grid.DataCell celldataRowTemplate1column13;
        private Xceed.Grid.GroupByRow groupByRow1;
        private Xceed.Grid.ColumnManagerRow columnManagerRow1;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column1;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column11;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column12;
        private Xceed.Grid.ColumnManagerCell cellcolumnManagerRow1column13;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
    }
}
