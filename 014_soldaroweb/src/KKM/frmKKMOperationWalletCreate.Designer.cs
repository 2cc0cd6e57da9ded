namespace soldaro.web.KKM
{
    partial class frmKKMOperationWalletCreate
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

        #region Windows Form Designer generated code

        /// <summary>
        /// This method is required for Windows Forms designer support.
        /// Do not change the method contents inside the source code editor. The Forms designer might
        /// not be able to load this method if it was changed manually.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmKKMOperationWalletCreate));
            this.toolPrimary = new System.Windows.Forms.ToolStrip();
            this.btnClose = new System.Windows.Forms.ToolStripButton();
            this.ToolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.btnSave = new System.Windows.Forms.ToolStripButton();
            this.ToolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.btnAccept = new System.Windows.Forms.ToolStripButton();
            this.btnEquaring = new System.Windows.Forms.ToolStripButton();
            this.btnUnAccept = new System.Windows.Forms.ToolStripButton();
            this.ToolStripSeparator3 = new System.Windows.Forms.ToolStripSeparator();
            this.btnFiscalize = new System.Windows.Forms.ToolStripButton();
            this.lnkSwClient = new DevExpress.XtraEditors.HyperlinkLabelControl();
            this.lnkClient = new DevExpress.XtraEditors.HyperlinkLabelControl();
            this.label1 = new System.Windows.Forms.Label();
            this.numSum = new DevExpress.XtraEditors.TextEdit();
            this.toolPrimary.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numSum.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // toolPrimary
            // 
            this.toolPrimary.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.btnClose,
            this.ToolStripSeparator1,
            this.btnSave,
            this.ToolStripSeparator2,
            this.btnAccept,
            this.btnEquaring,
            this.btnUnAccept,
            this.ToolStripSeparator3,
            this.btnFiscalize});
            this.toolPrimary.Location = new System.Drawing.Point(3, 3);
            this.toolPrimary.Name = "toolPrimary";
            this.toolPrimary.Size = new System.Drawing.Size(571, 25);
            this.toolPrimary.TabIndex = 1;
            this.toolPrimary.Text = "ToolStrip1";
            // 
            // btnClose
            // 
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(57, 22);
            this.btnClose.Text = "Закрыть";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // ToolStripSeparator1
            // 
            this.ToolStripSeparator1.Name = "ToolStripSeparator1";
            this.ToolStripSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // btnSave
            // 
            this.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.btnSave.Image = ((System.Drawing.Image)(resources.GetObject("btnSave.Image")));
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(23, 22);
            this.btnSave.Text = "Сохранить";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // ToolStripSeparator2
            // 
            this.ToolStripSeparator2.Name = "ToolStripSeparator2";
            this.ToolStripSeparator2.Size = new System.Drawing.Size(6, 25);
            // 
            // btnAccept
            // 
            this.btnAccept.Image = ((System.Drawing.Image)(resources.GetObject("btnAccept.Image")));
            this.btnAccept.Name = "btnAccept";
            this.btnAccept.Size = new System.Drawing.Size(80, 22);
            this.btnAccept.Text = "Провести";
            this.btnAccept.Click += new System.EventHandler(this.btnAccept_Click);
            // 
            // btnEquaring
            // 
            this.btnEquaring.Image = ((System.Drawing.Image)(resources.GetObject("btnEquaring.Image")));
            this.btnEquaring.Name = "btnEquaring";
            this.btnEquaring.Size = new System.Drawing.Size(85, 22);
            this.btnEquaring.Text = "Эквайринг";
            this.btnEquaring.Click += new System.EventHandler(this.btnEquaring_Click);
            // 
            // btnUnAccept
            // 
            this.btnUnAccept.Image = ((System.Drawing.Image)(resources.GetObject("btnUnAccept.Image")));
            this.btnUnAccept.Name = "btnUnAccept";
            this.btnUnAccept.Size = new System.Drawing.Size(136, 22);
            this.btnUnAccept.Text = "Снять с проведения";
            this.btnUnAccept.Click += new System.EventHandler(this.btnUnAccept_Click);
            // 
            // ToolStripSeparator3
            // 
            this.ToolStripSeparator3.Name = "ToolStripSeparator3";
            this.ToolStripSeparator3.Size = new System.Drawing.Size(6, 25);
            // 
            // btnFiscalize
            // 
            this.btnFiscalize.Image = ((System.Drawing.Image)(resources.GetObject("btnFiscalize.Image")));
            this.btnFiscalize.Name = "btnFiscalize";
            this.btnFiscalize.Size = new System.Drawing.Size(124, 22);
            this.btnFiscalize.Text = "Фискализировать";
            this.btnFiscalize.Click += new System.EventHandler(this.btnFiscalize_Click);
            // 
            // lnkSwClient
            // 
            this.lnkSwClient.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lnkSwClient.Location = new System.Drawing.Point(30, 48);
            this.lnkSwClient.Name = "lnkSwClient";
            this.lnkSwClient.Size = new System.Drawing.Size(41, 13);
            this.lnkSwClient.TabIndex = 2;
            this.lnkSwClient.Text = "Клиент:";
            this.lnkSwClient.Click += new System.EventHandler(this.lnkSwClient_Click);
            // 
            // lnkClient
            // 
            this.lnkClient.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lnkClient.Location = new System.Drawing.Point(77, 48);
            this.lnkClient.Name = "lnkClient";
            this.lnkClient.Size = new System.Drawing.Size(50, 13);
            this.lnkClient.TabIndex = 2;
            this.lnkClient.Text = "не указан";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(29, 79);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(42, 13);
            this.label1.TabIndex = 3;
            this.label1.Text = "Сумма:";
            // 
            // numSum
            // 
            this.numSum.Location = new System.Drawing.Point(77, 76);
            this.numSum.Name = "numSum";
            this.numSum.Properties.DisplayFormat.FormatString = "N2";
            this.numSum.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.numSum.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.numSum.Size = new System.Drawing.Size(128, 20);
            this.numSum.TabIndex = 5;
            // 
            // frmKKMOperationWalletCreate
            // 
            this.Appearance.Options.UseFont = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(577, 124);
            this.ControlBox = false;
            this.Controls.Add(this.numSum);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lnkClient);
            this.Controls.Add(this.lnkSwClient);
            this.Controls.Add(this.toolPrimary);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(204)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.IconOptions.ShowIcon = false;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmKKMOperationWalletCreate";
            this.Padding = new System.Windows.Forms.Padding(3);
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Пополение интернет-кошелька";
            this.toolPrimary.ResumeLayout(false);
            this.toolPrimary.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numSum.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}
