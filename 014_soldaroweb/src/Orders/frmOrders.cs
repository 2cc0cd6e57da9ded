/*
 * Shows web orders in a grid, filtered by a status picked from a radio list and, optionally, by
 * the current division's warehouse, and moves the selected orders from one status to another. The
 * constructor builds the controls, fills the status list from a cache shared across instances, and
 * runs the first load. Each load calls setFilter, which reads the selected status, sets which
 * action buttons are visible and builds the filter parts. It then queries the orders view and
 * draws one grid row per record. Each action button runs a history insert followed by a status
 * update in one batch, then reloads. The _loading flag keeps control events from reloading until
 * the form's Load event fires.
 */
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using soldaro.services;
using soldaro.shop;
using soldaro.web.Wallet;
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using taa.ui;
using Xceed.Grid;

namespace soldaro.web.Orders
{
    /// <summary>
    /// Every grid row carries its order id in Tag, and the status actions and the context menu find
    /// orders through that Tag.
    /// </summary>
    public class frmOrders : XtraForm
    {
        /// <summary>
        /// The order of calls matters: the controls must exist before statuses fill the radio
        /// group, and loadItems needs a selected status. Load is hooked last, so the
        /// SelectedIndexChanged raised while statuses are added is ignored while _loading is still
        /// true.
        /// </summary>
        public frmOrders()
        {
            this.InitializeComponent();
            this.loadStatuses();
            this.loadItems();
            base.Load += this.FrmOrders_Load;
        }

        /// <summary>
        /// Clearing _loading only here lets later changes to the status or the "only mine" box
        /// trigger a reload.
        /// </summary>
        private void FrmOrders_Load(object sender, EventArgs e)
        {
            this._loading = false;
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            base.Close();
        }

        /// <summary>
        /// The status list is read from the database only while the static cache is null, so every
        /// later form reuses the first result. Only active statuses are read, in wosPos order. Each
        /// status becomes a radio item whose Value is the OrderStatus object itself, and the item
        /// for status ID 1 becomes the default selection.
        /// </summary>
        private void loadStatuses()
        {
            if (frmOrders._statuses == null)
            {
                DB.Session.ExecuteReader("select * from [dbo].[WebOrderStatus] where wosActive = 1 order by [wosPos]", delegate (Session.ReaderArgs e)
                {
                    if (e.IsOk)
                    {
                        // The list is created only when the reader reports success.
                        frmOrders._statuses = new List<frmOrders.OrderStatus>();
                        while (e.Read())
                        {
                            frmOrders._statuses.Add(new frmOrders.OrderStatus(e));
                        }
                    }
                }, 60);
            }
            foreach (frmOrders.OrderStatus status in frmOrders._statuses)
            {
                this.rbtStatus.Properties.Items.Add(new DevExpress.XtraEditors.Controls.RadioGroupItem
                {
                    Value = status,
                    Description = status.Title
                });
                if (status.ID == 1)
                {
                    // Count - 1 is the index of the item just added, so the selection lands on the
                    // status with ID 1 wherever it sits in wosPos order.
                    this.rbtStatus.SelectedIndex = this.rbtStatus.Properties.Items.Count - 1;
                }
            }
        }

        /// <summary>
        /// Builds the two filter parts that loadItems passes to mdlSQL.GetFilter. Part 0 always
        /// restricts by status id, for example "worStatus = 2". Part 1 restricts to the current
        /// division's warehouse when "only mine" is checked, and is "" otherwise. It also stores
        /// the chosen status and updates the toolbar to match.
        /// </summary>
        private void setFilter()
        {
            this._status = (frmOrders.OrderStatus)this.rbtStatus.Properties.Items[this.rbtStatus.SelectedIndex].Value;
            this.switchStatus();
            this._filter[0] = string.Format("worStatus = {0}", this._status.ID);
            if (this.chkOnlyMy.Checked)
            {
                this._filter[1] = "whID = " + DevisionServices.CurrentDevision.Warehouse.ToString();
                return;
            }
            this._filter[1] = "";
        }

        /// <summary>
        /// Hides every action button, then shows only the ones that fit the status on screen.
        /// Status 1 shows run-without-pay; 2 shows discard and ordered; 3 shows received and
        /// shipped; 4 shows discard; any other status shows none. The foreach cast holds because
        /// toolStrip2 contains only ToolStripButtons.
        /// </summary>
        private void switchStatus()
        {
            this.toolStrip2.SuspendLayout();
            foreach (ToolStripButton button in this.toolStrip2.Items)
            {
                button.Visible = false;
            }
            if (this._status.ID == 1)
            {
                this.btnRunWithoutPay.Visible = true;
            }
            else if (this._status.ID == 2)
            {
                this.btnDiscard.Visible = true;
                this.btnOrdered.Visible = true;
            }
            else if (this._status.ID == 3)
            {
                this.btnReceived.Visible = true;
                this.btnSended.Visible = true;
            }
            else if (this._status.ID == 4)
            {
                this.btnDiscard.Visible = true;
            }
            this.toolStrip2.ResumeLayout();
        }

        /// <summary>
        /// Copies one reader record into a new grid row. The order id goes into row.Tag for
        /// selection and the context menu, and the client id goes into the client cell's Tag for
        /// openClient.
        /// </summary>
        private void drawRow(Xceed.Grid.DataRow row, Session.ReaderArgs reader)
        {
            row.Tag = (int)reader.get_Values("worID");
            row.Cells["worID"].Value = (int)reader.get_Values("worID");
            row.Cells["itmDate"].Value = (DateTime)reader.get_Values("worCreated");
            // A code of zero or less leaves the code cell empty, so no 0 is shown.
            if ((int)reader.get_Values("worCodeInt") > 0)
            {
                row.Cells["itmCode"].Value = (int)reader.get_Values("worCodeInt");
            }
            else
            {
                row.Cells["itmCode"].Value = null;
            }
            row.Cells["itmBrand"].Value = (string)reader.get_Values("manShot");
            row.Cells["itmArt"].Value = (string)reader.get_Values("worNumber");
            row.Cells["itmName"].Value = (string)reader.get_Values("worTitle");
            row.Cells["itmCount"].Value = (int)reader.get_Values("worCount");
            row.Cells["itmPrice"].Value = (decimal)reader.get_Values("worPrice");
            row.Cells["itmLow"].Value = (decimal)reader.get_Values("worLowPrice");
            // The sum is computed here rather than read, for example price 150.00 × count 3 =
            // 450.00.
            row.Cells["itmSum"].Value = (decimal)reader.get_Values("worPrice") * (int)reader.get_Values("worCount");
            row.Cells["itmDev"].Value = (string)reader.get_Values("whName");
            row.Cells["itmClient"].Value = (string)reader.get_Values("clName");
            row.Cells["itmClient"].Tag = (int)reader.get_Values("worClient");
            row.Cells["itmPhone"].Value = (string)reader.get_Values("clPhone");
            row.Cells["itmVendor"].Value = (string)reader.get_Values("venName");
            row.Cells["itmPriceType"].Value = (string)reader.get_Values("wedTitle");
            // Price types flagged wedAdmin are marked with a khaki cell background.
            if ((bool)reader.get_Values("wedAdmin"))
            {
                row.Cells["itmPriceType"].BackColor = Color.Khaki;
            }
            // Commits the values set on the row created by AddNew.
            row.EndEdit();
        }

        /// <summary>
        /// setFilter must run first, because it updates _status, the toolbar and _filter, which
        /// this query depends on. Rows come back with the most recently changed status first.
        /// </summary>
        private void loadItems()
        {
            this.setFilter();
            DB.Session.ExecuteReader(string.Format("select * from dbo.web_Orders {0} order by [worStatusDate] desc", mdlSQL.GetFilter(this._filter)), delegate (Session.ReaderArgs e)
            {
                if (e.IsOk)
                {
                    // BeginInit/EndInit wrap clearing and refilling the grid. When the reader
                    // reports failure the existing rows stay as they were.
                    this.grdItems.BeginInit();
                    this.grdItems.DataRows.Clear();
                    while (e.Read())
                    {
                        this.drawRow(this.grdItems.DataRows.AddNew(), e);
                    }
                    this.grdItems.EndInit();
                }
            }, 60);
        }

        private void rbtStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (this._loading)
            {
                return;
            }
            this.loadItems();
        }

        private void btnRefresh_Click(object sender, EventArgs e)
        {
            this.loadItems();
        }

        /// <summary>
        /// Bound to DoubleClick on the client cell. It opens the client editor for the id drawRow
        /// stored in that cell's Tag.
        /// </summary>
        private void openClient(object sender, EventArgs e)
        {
            Client client = new Client((int)((Cell)sender).ParentRow.Cells["itmClient"].Tag, null);
            client.Edit();
        }

        private void chkOnlyMy_CheckedChanged(object sender, EventArgs e)
        {
            if (this._loading)
            {
                return;
            }
            this.loadItems();
        }

        /// <summary>
        /// Joins the order ids from the selected data rows' Tags into a comma list for SQL "in
        /// (...)" clauses, for example rows 12 and 15 give "12,15". Selected rows that are not data
        /// rows are skipped. With no selection it returns "", which the action handlers check
        /// before doing anything.
        /// </summary>
        private string getSelected()
        {
            string ids = "";
            foreach (object row in this.grdItems.SelectedRows)
            {
                if (row is Xceed.Grid.DataRow)
                {
                    ids = ids + ((ids == "") ? "" : ",") + ((Xceed.Grid.DataRow)row).Tag?.ToString();
                }
            }
            return ids;
        }

        /// <summary>
        /// Builds an insert that writes one History record per order in ids, linked by worGUID,
        /// with the given type, mark and current division, and the message passed through
        /// GetSQLLikeValue. When status &gt; 0, only orders still in that status get a record. The
        /// callers therefore put this statement before their status update, because once the update
        /// runs the status filter would no longer match. With status 0 the insert covers every
        /// listed order.
        /// </summary>
        public static string historySQL(string message, int type, int mark, string ids, int status)
        {
            if (status > 0)
            {
                return string.Format("insert into [dbo].[History]([histLink], [histType], [histMark], [histDevision], [histDescription])\r\nselect [worGUID], {3}, {4}, {5}, {0} from [dbo].[WebOrder] where worID in ({1}) and worStatus = {2}", new object[]
                {
                    soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(message),
                    ids,
                    status,
                    type,
                    mark,
                    soldaro.pos.Program.CurrentDevision
                });
            }
            // Here the argument array has no status, so type, mark and division shift to
            // placeholders {2} to {4}.
            return string.Format("insert into [dbo].[History]([histLink], [histType], [histMark], [histDevision], [histDescription])\r\nselect [worGUID], {2}, {3}, {4}, {0} from [dbo].[WebOrder] where worID in ({1})", new object[]
            {
                soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(message),
                ids,
                type,
                mark,
                soldaro.pos.Program.CurrentDevision
            });
        }

        /// <summary>
        /// Moves selected orders from status 1 to 2 after the user confirms, logging history type
        /// 1000 with mark 1. Both statements only touch orders still in status 1, so orders already
        /// moved elsewhere are left untouched. On success the grid reloads; otherwise the database
        /// error is shown.
        /// </summary>
        private void btnRunWithoutPay_Click(object sender, EventArgs e)
        {
            string selected = this.getSelected();
            if (selected != "")
            {
                if (taa.ui.UI.Question("Вы действительно хотите запустить заказ без оплаты в работу?", null))
                {
                    StringCollection stringCollection = new StringCollection();
                    stringCollection.Add(frmOrders.historySQL("без оплаты", 1000, 1, selected, 1));
                    stringCollection.Add(string.Format("update [dbo].[WebOrder] set [worStatus] = 2, [worStatusDate] = getdate() where [worStatus] = 1 and [worID] in ({0})", selected));
                    if (DB.Session.ExecuteCollection(stringCollection, false))
                    {
                        this.loadItems();
                        return;
                    }
                    DB.ShowError();
                    return;
                }
            }
            else
            {
                taa.ui.UI.Error("Не выбарны заказы", null);
            }
        }

        /// <summary>
        /// On a right click, shows the context menu and stores the clicked cell in the menu's Tag
        /// for the menu actions. The position is the cursor moved back by the click offset inside
        /// the cell, then down by the row height, which places the menu under the row. For example,
        /// cursor (500,300), offset (40,8) and row height 21 give (460,313). The phone and client
        /// cells have no MouseUp handler, so the menu does not open from them.
        /// </summary>
        private void ShowItemContext(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
            {
                Point position = Cursor.Position;
                position.X -= e.X;
                position.Y -= e.Y - ((Cell)sender).ParentRow.Height;
                this.ctxItems.Tag = sender;
                this.ctxItems.Show(position);
            }
        }

        /// <summary>
        /// Reads the order id from the row of the cell stored by ShowItemContext, loads that order
        /// and opens its history by GUID.
        /// </summary>
        private void btnHistory_Click(object sender, EventArgs e)
        {
            WebOrders webOrders = new WebOrders((int)((Cell)this.ctxItems.Tag).ParentRow.Tag);
            soldaro.pos.HistoryActions.ShowHistory(webOrders.guid, "История обработки заказа");
        }

        /// <summary>
        /// Asks for a reason and records it as history type 1001. It then sets status 9 on every
        /// selected order whatever its current status, since historySQL is called with status 0 and
        /// the update has no status condition.
        /// </summary>
        private void btnDiscard_Click(object sender, EventArgs e)
        {
            string selected = this.getSelected();
            if (selected != "")
            {
                if (taa.ui.UI.QuestionImportant("Вы действительно хотите перевести выбранные заказы в отказ поставки?", null))
                {
                    StringCollection stringCollection = new StringCollection();
                    stringCollection.Add(frmOrders.historySQL(frmReasonRequest.GetReason(), 1001, 1, selected, 0));
                    stringCollection.Add(string.Format("update [dbo].[WebOrder] set [worStatus] = 9, [worStatusDate] = getdate() where [worID] in ({0})", selected));
                    if (DB.Session.ExecuteCollection(stringCollection, false))
                    {
                        this.loadItems();
                        return;
                    }
                    DB.ShowError();
                    return;
                }
            }
            else
            {
                taa.ui.UI.Error("Не выбраны заказы", null);
            }
        }

        /// <summary>
        /// Opens the wallet of the client who owns the order under the right-clicked cell.
        /// </summary>
        private void btnWallet_Click(object sender, EventArgs e)
        {
            WebOrders webOrders = new WebOrders((int)((Cell)this.ctxItems.Tag).ParentRow.Tag);
            frmWalletIO.ShowWallet(webOrders.client);
        }

        /// <summary>
        /// Moves selected orders from status 2 to 3, logging history type 1002 with mark 0 and an
        /// empty message, and only for orders still in status 2.
        /// </summary>
        private void btnOrdered_Click(object sender, EventArgs e)
        {
            string selected = this.getSelected();
            if (selected != "")
            {
                if (taa.ui.UI.QuestionImportant("Вы действительно хотите запустить заказ без оплаты в работу?", null))
                {
                    StringCollection stringCollection = new StringCollection();
                    stringCollection.Add(frmOrders.historySQL("", 1002, 0, selected, 2));
                    stringCollection.Add(string.Format("update [dbo].[WebOrder] set [worStatus] = 3, [worStatusDate] = getdate() where [worStatus] = 2 and [worID] in ({0})", selected));
                    if (DB.Session.ExecuteCollection(stringCollection, false))
                    {
                        this.loadItems();
                        return;
                    }
                    DB.ShowError();
                    return;
                }
            }
            else
            {
                taa.ui.UI.Error("Не выбраны заказы", null);
            }
        }

        /// <summary>
        /// Moves selected orders from status 3 to 4, with the history insert limited to orders
        /// still in status 3.
        /// </summary>
        private void btnReceived_Click(object sender, EventArgs e)
        {
            string selected = this.getSelected();
            if (selected != "")
            {
                if (taa.ui.UI.QuestionImportant("Вы действительно хотите запустить заказ без оплаты в работу?", null))
                {
                    StringCollection stringCollection = new StringCollection();
                    stringCollection.Add(frmOrders.historySQL("", 1002, 0, selected, 3));
                    stringCollection.Add("update [dbo].[WebOrder] set [worStatus] = 4, [worStatusDate] = getdate() where [worStatus] = 3 and [worID] in (" + selected + ")");
                    if (DB.Session.ExecuteCollection(stringCollection, false))
                    {
                        this.loadItems();
                        return;
                    }
                    DB.ShowError();
                    return;
                }
            }
            else
            {
                taa.ui.UI.Error("Не выбраны заказы", null);
            }
        }

        /// <summary>
        /// Runs the same history and update statements as btnReceived_Click, moving status 3 to 4.
        /// It differs only in reporting an empty selection through Alert instead of Error.
        /// </summary>
        private void btnSended_Click(object sender, EventArgs e)
        {
            string selected = this.getSelected();
            if (selected != "")
            {
                if (taa.ui.UI.QuestionImportant("Вы действительно хотите запустить заказ без оплаты в работу?", null))
                {
                    StringCollection stringCollection = new StringCollection();
                    stringCollection.Add(frmOrders.historySQL("", 1002, 0, selected, 3));
                    stringCollection.Add("update [dbo].[WebOrder] set [worStatus] = 4, [worStatusDate] = getdate() where [worStatus] = 3 and [worID] in (" + selected + ")");
                    if (DB.Session.ExecuteCollection(stringCollection, false))
                    {
                        this.loadItems();
                        return;
                    }
                    DB.ShowError();
                    return;
                }
            }
            else
            {
                taa.ui.UI.Alert("Не выбраны заказы", null);
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the form. chkOnlyMy starts checked, so the first load already filters by
        /// warehouse. The grid's display order comes from VisibleIndex, not from the order of
        /// Columns.Add; for example, the vendor column shows fifth. Every data cell except phone
        /// and client opens the context menu on mouse up, and the client cell opens the client on
        /// double-click.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(frmOrders));
            this.toolStrip1 = new ToolStrip();
            this.btnClose = new ToolStripButton();
            this.toolStripSeparator1 = new ToolStripSeparator();
            this.btnRefresh = new ToolStripButton();
            this.splitContainerControl1 = new SplitContainerControl();
            this.chkOnlyMy = new CheckBox();
            this.rbtStatus = new RadioGroup();
            this.grdItems = new GridControl();
            this.worID = new Column();
            this.itmDate = new Column();
            this.itmCode = new Column();
            this.itmBrand = new Column();
            this.itmArt = new Column();
            this.itmName = new Column();
            this.itmCount = new Column();
            this.itmPrice = new Column();
            this.itmSum = new Column();
            this.itmDev = new Column();
            this.itmClient = new Column();
            this.itmPhone = new Column();
            this.itmVendor = new Column();
            this.itmLow = new Column();
            this.itmPriceType = new Column();
            this.dataRowTemplate1 = new Xceed.Grid.DataRow();
            this.celldataRowTemplate1column1 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column11 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column12 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column13 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column14 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column15 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column16 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column17 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column18 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column19 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column110 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column111 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column112 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column113 = new Xceed.Grid.DataCell();
            this.celldataRowTemplate1column114 = new Xceed.Grid.DataCell();
            this.groupByRow1 = new GroupByRow();
            this.columnManagerRow1 = new ColumnManagerRow();
            this.cellcolumnManagerRow1column1 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column11 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column12 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column13 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column14 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column15 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column16 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column17 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column18 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column19 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column110 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column111 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column112 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column113 = new ColumnManagerCell();
            this.cellcolumnManagerRow1column114 = new ColumnManagerCell();
            this.toolStrip2 = new ToolStrip();
            this.btnRunWithoutPay = new ToolStripButton();
            this.btnOrdered = new ToolStripButton();
            this.btnReceived = new ToolStripButton();
            this.btnSended = new ToolStripButton();
            this.btnDiscard = new ToolStripButton();
            this.ctxItems = new ContextMenuStrip(this.components);
            this.btnHistory = new ToolStripMenuItem();
            this.btnWallet = new ToolStripMenuItem();
            this.toolStrip1.SuspendLayout();
            ((ISupportInitialize)this.splitContainerControl1).BeginInit();
            ((ISupportInitialize)this.splitContainerControl1.Panel1).BeginInit();
            this.splitContainerControl1.Panel1.SuspendLayout();
            ((ISupportInitialize)this.splitContainerControl1.Panel2).BeginInit();
            this.splitContainerControl1.Panel2.SuspendLayout();
            this.splitContainerControl1.SuspendLayout();
            ((ISupportInitialize)this.rbtStatus.Properties).BeginInit();
            ((ISupportInitialize)this.grdItems).BeginInit();
            ((ISupportInitialize)this.dataRowTemplate1).BeginInit();
            ((ISupportInitialize)this.columnManagerRow1).BeginInit();
            this.toolStrip2.SuspendLayout();
            this.ctxItems.SuspendLayout();
            base.SuspendLayout();
            this.toolStrip1.Items.AddRange(new ToolStripItem[]
            {
                this.btnClose,
                this.toolStripSeparator1,
                this.btnRefresh
            });
            this.toolStrip1.Location = new Point(3, 3);
            this.toolStrip1.Name = "toolStrip1";
            this.toolStrip1.Size = new Size(1353, 25);
            this.toolStrip1.TabIndex = 0;
            this.toolStrip1.Text = "toolStrip1";
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new Size(57, 22);
            this.btnClose.Text = "Закрыть";
            this.btnClose.Click += this.btnClose_Click;
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new Size(6, 25);
            this.btnRefresh.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.btnRefresh.Image = (Image)componentResourceManager.GetObject("btnRefresh.Image");
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.Size = new Size(23, 22);
            this.btnRefresh.Text = "Обновить";
            this.btnRefresh.Click += this.btnRefresh_Click;
            this.splitContainerControl1.Dock = DockStyle.Fill;
            this.splitContainerControl1.Location = new Point(3, 28);
            this.splitContainerControl1.Name = "splitContainerControl1";
            this.splitContainerControl1.Panel1.Controls.Add(this.chkOnlyMy);
            this.splitContainerControl1.Panel1.Controls.Add(this.rbtStatus);
            this.splitContainerControl1.Panel1.Text = "Panel1";
            this.splitContainerControl1.Panel2.Controls.Add(this.grdItems);
            this.splitContainerControl1.Panel2.Controls.Add(this.toolStrip2);
            this.splitContainerControl1.Panel2.Text = "Panel2";
            this.splitContainerControl1.Size = new Size(1353, 618);
            this.splitContainerControl1.SplitterPosition = 204;
            this.splitContainerControl1.TabIndex = 1;
            this.splitContainerControl1.Text = "splitContainerControl1";
            this.chkOnlyMy.AutoSize = true;
            this.chkOnlyMy.Checked = true;
            this.chkOnlyMy.CheckState = CheckState.Checked;
            this.chkOnlyMy.Location = new Point(15, 15);
            this.chkOnlyMy.Name = "chkOnlyMy";
            this.chkOnlyMy.Size = new Size(83, 17);
            this.chkOnlyMy.TabIndex = 1;
            this.chkOnlyMy.Text = "Только мои";
            this.chkOnlyMy.UseVisualStyleBackColor = true;
            this.chkOnlyMy.CheckedChanged += this.chkOnlyMy_CheckedChanged;
            this.rbtStatus.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
            this.rbtStatus.AutoSizeInLayoutControl = true;
            this.rbtStatus.Location = new Point(8, 38);
            this.rbtStatus.Name = "rbtStatus";
            this.rbtStatus.Properties.AllowHtmlDraw = DevExpress.Utils.DefaultBoolean.True;
            this.rbtStatus.Properties.Appearance.BackColor = Color.Transparent;
            this.rbtStatus.Properties.Appearance.Options.UseBackColor = true;
            this.rbtStatus.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.rbtStatus.Properties.Columns = 1;
            this.rbtStatus.Properties.ItemVertAlignment = RadioItemVertAlignment.Top;
            this.rbtStatus.Size = new Size(198, 347);
            this.rbtStatus.TabIndex = 0;
            this.rbtStatus.SelectedIndexChanged += this.rbtStatus_SelectedIndexChanged;
            this.grdItems.BorderStyle = BorderStyle.None;
            this.grdItems.Columns.Add(this.worID);
            this.grdItems.Columns.Add(this.itmDate);
            this.grdItems.Columns.Add(this.itmCode);
            this.grdItems.Columns.Add(this.itmBrand);
            this.grdItems.Columns.Add(this.itmArt);
            this.grdItems.Columns.Add(this.itmName);
            this.grdItems.Columns.Add(this.itmCount);
            this.grdItems.Columns.Add(this.itmPrice);
            this.grdItems.Columns.Add(this.itmSum);
            this.grdItems.Columns.Add(this.itmDev);
            this.grdItems.Columns.Add(this.itmClient);
            this.grdItems.Columns.Add(this.itmPhone);
            this.grdItems.Columns.Add(this.itmVendor);
            this.grdItems.Columns.Add(this.itmLow);
            this.grdItems.Columns.Add(this.itmPriceType);
            this.grdItems.DataRowTemplate = this.dataRowTemplate1;
            this.grdItems.Dock = DockStyle.Fill;
            this.grdItems.FixedHeaderRows.Add(this.groupByRow1);
            this.grdItems.FixedHeaderRows.Add(this.columnManagerRow1);
            this.grdItems.GridLineColor = Color.LightGray;
            this.grdItems.Location = new Point(0, 25);
            this.grdItems.Name = "grdItems";
            this.grdItems.ReadOnly = true;
            this.grdItems.RowSelectorPane.Visible = false;
            this.grdItems.Size = new Size(1139, 593);
            this.grdItems.TabIndex = 0;
            this.grdItems.Trimming = StringTrimming.EllipsisCharacter;
            this.worID.Title = "Рег. №";
            this.worID.VisibleIndex = 0;
            this.worID.Width = 62;
            this.worID.Initialize("worID", typeof(int));
            this.itmDate.FormatSpecifier = "g";
            this.itmDate.Title = "Дата";
            this.itmDate.VisibleIndex = 1;
            this.itmDate.Initialize("itmDate", typeof(DateTime));
            this.itmCode.Title = "Код";
            this.itmCode.VisibleIndex = 2;
            this.itmCode.Width = 61;
            this.itmCode.Initialize("itmCode", typeof(int));
            this.itmBrand.Title = "Бренд";
            this.itmBrand.VisibleIndex = 3;
            this.itmBrand.Initialize("itmBrand", typeof(string));
            this.itmArt.Title = "Артикул";
            this.itmArt.VisibleIndex = 4;
            this.itmArt.Initialize("itmArt", typeof(string));
            this.itmName.Title = "Наименование";
            this.itmName.VisibleIndex = 6;
            this.itmName.Width = 281;
            this.itmName.Initialize("itmName", typeof(string));
            this.itmCount.Title = "Кол-во";
            this.itmCount.VisibleIndex = 7;
            this.itmCount.Width = 58;
            this.itmCount.Initialize("itmCount", typeof(int));
            this.itmPrice.FormatSpecifier = "n";
            this.itmPrice.Title = "Цена";
            this.itmPrice.VisibleIndex = 10;
            this.itmPrice.Width = 83;
            this.itmPrice.Initialize("itmPrice", typeof(decimal));
            this.itmSum.FormatSpecifier = "n";
            this.itmSum.Title = "Сумма";
            this.itmSum.VisibleIndex = 11;
            this.itmSum.Initialize("itmSum", typeof(decimal));
            this.itmDev.Title = "Подразделение";
            this.itmDev.VisibleIndex = 12;
            this.itmDev.Initialize("itmDev", typeof(string));
            this.itmClient.Title = "Клиент";
            this.itmClient.VisibleIndex = 13;
            this.itmClient.Width = 275;
            this.itmClient.Initialize("itmClient", typeof(string));
            this.itmPhone.Title = "Телефон";
            this.itmPhone.VisibleIndex = 14;
            this.itmPhone.Initialize("itmPhone", typeof(string));
            this.itmVendor.Title = "Поставщик";
            this.itmVendor.VisibleIndex = 5;
            this.itmVendor.Initialize("itmVendor", typeof(string));
            this.itmLow.FormatSpecifier = "n";
            this.itmLow.Title = "Закуп";
            this.itmLow.VisibleIndex = 8;
            this.itmLow.Width = 80;
            this.itmLow.Initialize("itmLow", typeof(decimal));
            this.itmPriceType.Title = "Тип цен";
            this.itmPriceType.VisibleIndex = 9;
            this.itmPriceType.Initialize("itmPriceType", typeof(string));
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column1);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column11);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column12);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column13);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column14);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column15);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column16);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column17);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column18);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column19);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column110);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column111);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column112);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column113);
            this.dataRowTemplate1.Cells.Add(this.celldataRowTemplate1column114);
            this.dataRowTemplate1.MinHeight = 21;
            this.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center;
            this.celldataRowTemplate1column1.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column1.Initialize("worID");
            this.celldataRowTemplate1column11.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column11.Initialize("itmDate");
            this.celldataRowTemplate1column12.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column12.Initialize("itmCode");
            this.celldataRowTemplate1column13.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column13.Initialize("itmBrand");
            this.celldataRowTemplate1column14.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column14.Initialize("itmArt");
            this.celldataRowTemplate1column15.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column15.Initialize("itmName");
            this.celldataRowTemplate1column16.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column16.Initialize("itmCount");
            this.celldataRowTemplate1column17.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column17.Initialize("itmPrice");
            this.celldataRowTemplate1column18.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column18.Initialize("itmSum");
            this.celldataRowTemplate1column19.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column19.Initialize("itmDev");
            this.celldataRowTemplate1column110.DoubleClick += this.openClient;
            this.celldataRowTemplate1column110.Initialize("itmClient");
            this.celldataRowTemplate1column111.Initialize("itmPhone");
            this.celldataRowTemplate1column112.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column112.Initialize("itmVendor");
            this.celldataRowTemplate1column113.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column113.Initialize("itmLow");
            this.celldataRowTemplate1column114.MouseUp += this.ShowItemContext;
            this.celldataRowTemplate1column114.Initialize("itmPriceType");
            this.groupByRow1.AccessibleName = "";
            this.groupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю";
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column1);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column11);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column12);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column13);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column14);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column15);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column16);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column17);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column18);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column19);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column110);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column111);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column112);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column113);
            this.columnManagerRow1.Cells.Add(this.cellcolumnManagerRow1column114);
            this.cellcolumnManagerRow1column1.Initialize("worID");
            this.cellcolumnManagerRow1column11.Initialize("itmDate");
            this.cellcolumnManagerRow1column12.Initialize("itmCode");
            this.cellcolumnManagerRow1column13.Initialize("itmBrand");
            this.cellcolumnManagerRow1column14.Initialize("itmArt");
            this.cellcolumnManagerRow1column15.Initialize("itmName");
            this.cellcolumnManagerRow1column16.Initialize("itmCount");
            this.cellcolumnManagerRow1column17.Initialize("itmPrice");
            this.cellcolumnManagerRow1column18.Initialize("itmSum");
            this.cellcolumnManagerRow1column19.Initialize("itmDev");
            this.cellcolumnManagerRow1column110.Initialize("itmClient");
            this.cellcolumnManagerRow1column111.Initialize("itmPhone");
            this.cellcolumnManagerRow1column112.Initialize("itmVendor");
            this.cellcolumnManagerRow1column113.Initialize("itmLow");
            this.cellcolumnManagerRow1column114.Initialize("itmPriceType");
            this.toolStrip2.Items.AddRange(new ToolStripItem[]
            {
                this.btnRunWithoutPay,
                this.btnOrdered,
                this.btnReceived,
                this.btnSended,
                this.btnDiscard
            });
            this.toolStrip2.Location = new Point(0, 0);
            this.toolStrip2.Name = "toolStrip2";
            this.toolStrip2.Size = new Size(1139, 25);
            this.toolStrip2.TabIndex = 1;
            this.toolStrip2.Text = "toolStrip2";
            this.btnRunWithoutPay.Image = (Image)componentResourceManager.GetObject("btnRunWithoutPay.Image");
            this.btnRunWithoutPay.Name = "btnRunWithoutPay";
            this.btnRunWithoutPay.Size = new Size(160, 22);
            this.btnRunWithoutPay.Text = "В обработку без оплаты";
            this.btnRunWithoutPay.Click += this.btnRunWithoutPay_Click;
            this.btnOrdered.Image = (Image)componentResourceManager.GetObject("btnOrdered.Image");
            this.btnOrdered.Name = "btnOrdered";
            this.btnOrdered.Size = new Size(89, 22);
            this.btnOrdered.Text = "Выкуплено";
            this.btnOrdered.Click += this.btnOrdered_Click;
            this.btnReceived.Image = (Image)componentResourceManager.GetObject("btnReceived.Image");
            this.btnReceived.Name = "btnReceived";
            this.btnReceived.Size = new Size(74, 22);
            this.btnReceived.Text = "Принять";
            this.btnReceived.Click += this.btnReceived_Click;
            this.btnSended.Image = (Image)componentResourceManager.GetObject("btnSended.Image");
            this.btnSended.Name = "btnSended";
            this.btnSended.Size = new Size(168, 22);
            this.btnSended.Text = "Отгружено поставщиком";
            this.btnSended.Click += this.btnSended_Click;
            this.btnDiscard.Image = (Image)componentResourceManager.GetObject("btnDiscard.Image");
            this.btnDiscard.Name = "btnDiscard";
            this.btnDiscard.Size = new Size(58, 22);
            this.btnDiscard.Text = "Отказ";
            this.btnDiscard.Click += this.btnDiscard_Click;
            this.ctxItems.Items.AddRange(new ToolStripItem[]
            {
                this.btnHistory,
                this.btnWallet
            });
            this.ctxItems.Name = "ctxItems";
            this.ctxItems.Size = new Size(184, 48);
            this.btnHistory.Name = "btnHistory";
            this.btnHistory.Size = new Size(183, 22);
            this.btnHistory.Text = "История обработки";
            this.btnHistory.Click += this.btnHistory_Click;
            this.btnWallet.Name = "btnWallet";
            this.btnWallet.Size = new Size(183, 22);
            this.btnWallet.Text = "Кошелек";
            this.btnWallet.Click += this.btnWallet_Click;
            base.Appearance.Options.UseFont = true;
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(1359, 649);
            base.Controls.Add(this.splitContainerControl1);
            base.Controls.Add(this.toolStrip1);
            this.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 204);
            base.Name = "frmOrders";
            base.Padding = new Padding(3);
            this.Text = "Интернет-заказы";
            this.toolStrip1.ResumeLayout(false);
            this.toolStrip1.PerformLayout();
            ((ISupportInitialize)this.splitContainerControl1.Panel1).EndInit();
            this.splitContainerControl1.Panel1.ResumeLayout(false);
            this.splitContainerControl1.Panel1.PerformLayout();
            ((ISupportInitialize)this.splitContainerControl1.Panel2).EndInit();
            this.splitContainerControl1.Panel2.ResumeLayout(false);
            this.splitContainerControl1.Panel2.PerformLayout();
            ((ISupportInitialize)this.splitContainerControl1).EndInit();
            this.splitContainerControl1.ResumeLayout(false);
            ((ISupportInitialize)this.rbtStatus.Properties).EndInit();
            ((ISupportInitialize)this.grdItems).EndInit();
            ((ISupportInitialize)this.dataRowTemplate1).EndInit();
            ((ISupportInitialize)this.columnManagerRow1).EndInit();
            this.toolStrip2.ResumeLayout(false);
            this.toolStrip2.PerformLayout();
            this.ctxItems.ResumeLayout(false);
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        /// <summary>
        /// A static cache shared by all instances of the form, filled on first use and never
        /// refreshed.
        /// </summary>
        private static List<frmOrders.OrderStatus> _statuses;

        /// <summary>
        /// The status currently chosen in the radio group, set by setFilter and read by
        /// switchStatus.
        /// </summary>
        private frmOrders.OrderStatus _status;

        private ToolStrip toolStrip1;

        private ToolStripButton btnClose;

        private ToolStripSeparator toolStripSeparator1;

        private ToolStripButton btnRefresh;

        private SplitContainerControl splitContainerControl1;

        private RadioGroup rbtStatus;

        private GridControl grdItems;

        private Column worID;

        private Xceed.Grid.DataRow dataRowTemplate1;

        private Xceed.Grid.DataCell celldataRowTemplate1column1;

        private GroupByRow groupByRow1;

        private ColumnManagerRow columnManagerRow1;

        private ColumnManagerCell cellcolumnManagerRow1column1;

        private Column itmDate;

        private Column itmCode;

        private Column itmBrand;

        private Column itmArt;

        private Column itmName;

        private Column itmCount;

        private Column itmPrice;

        private Column itmSum;

        private Xceed.Grid.DataCell celldataRowTemplate1column11;

        private Xceed.Grid.DataCell celldataRowTemplate1column12;

        private Xceed.Grid.DataCell celldataRowTemplate1column13;

        private Xceed.Grid.DataCell celldataRowTemplate1column14;

        private Xceed.Grid.DataCell celldataRowTemplate1column15;

        private Xceed.Grid.DataCell celldataRowTemplate1column16;

        private Xceed.Grid.DataCell celldataRowTemplate1column17;

        private Xceed.Grid.DataCell celldataRowTemplate1column18;

        private ColumnManagerCell cellcolumnManagerRow1column11;

        private ColumnManagerCell cellcolumnManagerRow1column12;

        private ColumnManagerCell cellcolumnManagerRow1column13;

        private ColumnManagerCell cellcolumnManagerRow1column14;

        private ColumnManagerCell cellcolumnManagerRow1column15;

        private ColumnManagerCell cellcolumnManagerRow1column16;

        private ColumnManagerCell cellcolumnManagerRow1column17;

        private ColumnManagerCell cellcolumnManagerRow1column18;

        private Column itmDev;

        private Xceed.Grid.DataCell celldataRowTemplate1column19;

        private ColumnManagerCell cellcolumnManagerRow1column19;

        private Column itmClient;

        private Xceed.Grid.DataCell celldataRowTemplate1column110;

        private ColumnManagerCell cellcolumnManagerRow1column110;

        private Column itmPhone;

        private Xceed.Grid.DataCell celldataRowTemplate1column111;

        private ColumnManagerCell cellcolumnManagerRow1column111;

        private Column itmVendor;

        private Xceed.Grid.DataCell celldataRowTemplate1column112;

        private ColumnManagerCell cellcolumnManagerRow1column112;

        private CheckBox chkOnlyMy;

        private Column itmLow;

        private Xceed.Grid.DataCell celldataRowTemplate1column113;

        private ColumnManagerCell cellcolumnManagerRow1column113;

        private Column itmPriceType;

        private Xceed.Grid.DataCell celldataRowTemplate1column114;

        private ColumnManagerCell cellcolumnManagerRow1column114;

        private ToolStrip toolStrip2;

        private ToolStripButton btnRunWithoutPay;

        private ToolStripButton btnOrdered;

        private ToolStripButton btnDiscard;

        private ContextMenuStrip ctxItems;

        private ToolStripMenuItem btnHistory;

        private ToolStripMenuItem btnWallet;

        private ToolStripButton btnReceived;

        private ToolStripButton btnSended;

        /// <summary>
        /// True from construction until Load, so that change events raised during setup do not
        /// start extra loads.
        /// </summary>
        private bool _loading = true;

        /// <summary>
        /// Two filter parts: index 0 holds the status condition, and index 1 holds the warehouse
        /// condition or "".
        /// </summary>
        private string[] _filter = new string[]
        {
            "",
            ""
        };

        private IContainer components = null;

        /// <summary>
        /// A status row from WebOrderStatus. ToString returns Title, so the status shows as
        /// readable text wherever it is displayed.
        /// </summary>
        public class OrderStatus
        {
            public int ID { get; set; }

            public string Title { get; set; }

            /// <summary>
            /// Reads wosID and wosTitle from the reader's current record, so it must be called
            /// after a successful Read.
            /// </summary>
            public OrderStatus(Session.ReaderArgs e)
            {
                this.ID = (int)e.get_Values("wosID");
                this.Title = (string)e.get_Values("wosTitle");
            }

            public override string ToString()
            {
                return this.Title;
            }
        }
    }
}
