/*
 * Edits one wallet top-up operation. Edit stores the operation, subscribes to its PreSave and
 * OnCompletedChanged events, sets which toolbar buttons are visible, and loads the sum and client.
 * The typed sum is copied into the operation only in PreSave, so it reaches the operation through
 * Save. Accept and acquiring each write a "mode" extra, then save, then complete. The client is
 * kept as an ID string in the "client" extra.
 */
using DevExpress.LookAndFeel;
using DevExpress.XtraBars;
using DevExpress.XtraBars.Docking;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using soldaro.buh;
using soldaro.pos;
using soldaro.services;
using soldaro.shop;
using System;
using System.Windows.Forms;
using taa.ui;

namespace soldaro.web.KKM
{
    public partial class frmKKMOperationWalletCreate :  XtraForm
    {


        /// <summary>
        /// This is the operation being edited; Edit must set it before any other member runs,
        /// because every handler uses it.
        /// </summary>
        KKMOperations _ko;
        internal ToolStrip toolPrimary;
        internal ToolStripButton btnClose;
        internal ToolStripSeparator ToolStripSeparator1;
        internal ToolStripButton btnSave;
        internal ToolStripSeparator ToolStripSeparator2;
        internal ToolStripButton btnAccept;
        internal ToolStripButton btnUnAccept;
        internal ToolStripSeparator ToolStripSeparator3;
        internal ToolStripButton btnFiscalize;
        private HyperlinkLabelControl lnkSwClient;
        private HyperlinkLabelControl lnkClient;
        private ToolStripButton btnEquaring;
        private Label label1;
        private TextEdit numSum;

        public frmKKMOperationWalletCreate()
        {
            InitializeComponent();
        }

        internal bool Edit(KKMOperations ko)
        {
            _ko = ko;
            loadinfo();

            return ShowDialog(UI.PrimaryWindow) == DialogResult.OK;
        }

        void refreshlock()
        {
            // All four state buttons are hidden first, so only the pair chosen below stays
            // visible.
            btnAccept.Visible = false;
            btnUnAccept.Visible = false;
            btnFiscalize.Visible = false;
            btnEquaring.Visible = false;

            // Visibility is set when the dialog loads and again whenever OnCompletedChanged fires.
            if (_ko.IsAccepted)
                {
                    btnFiscalize.Visible = true;
                    btnUnAccept.Visible = true;
                }
                else
                {
                    btnAccept.Visible = true;
                  btnEquaring.Visible = true;
                }

        }

        void loadinfo()
        {
            // Without the PreSave handler, Save would keep the operation's old Sum and ignore what
            // was typed into numSum.
            _ko.PreSave += _ko_PreSave;
            _ko.OnCompletedChanged += _ko_OnCompletedChanged;

            refreshlock();

            // A new operation leaves the sum field empty instead of showing its default Sum.
            if (!_ko.IsNew) numSum.EditValue = _ko.Sum;
            refreshClient();
        }

     

        void refreshClient()
        {
            // If the "client" extra is missing, "" is returned and the label shows the unset text;
            // otherwise the stored text is parsed as an int ID and the client is loaded so its
            // name can be shown.
            if (_ko.GetEx("client", "") != "")
            {

                Client client = new Client(int.Parse(_ko.GetEx("client", "")));
                lnkClient.Text = client.Name;

            }
            else
            {
                lnkClient.Text = "не указан";
            }


        }
        private void _ko_OnCompletedChanged()
        {
            refreshlock();
        }

        private void _ko_PreSave(KKMOperations.PreSaveArgs e)
        {
            _ko.Sum = System.Convert.ToDouble(this.numSum.EditValue);
        }

        private void btnClose_Click(object sender, System.EventArgs e)
        {
            // OK means the operation already exists in storage and Cancel means it was never
            // saved; Edit passes this on to its caller.
            if (_ko.IsNew == false)
            {
                DialogResult = DialogResult.OK;
            }
            else
            {
                DialogResult = DialogResult.Cancel;
            }

            Close();

        }


        private void btnSave_Click(object sender, System.EventArgs e)
        {
            if (_ko.Save(true))
            {
                // Closing goes through btnClose's handler, so the dialog result follows the same
                // IsNew rule.
                btnClose.PerformClick();
            }
            else
            {
                DB.ShowError();
            }
        }

        private void btnAccept_Click(object sender, System.EventArgs e)
        {
            // "0" marks plain acceptance and the acquiring button writes "1"; it is set before
            // Save so it is stored with the record.
            _ko.SetEx("mode", "0");
            if (_ko.Save(true))
            {
                // Completion runs only after a successful save; a failed save shows the DB error
                // and the operation stays unaccepted.
                _ko.Complete();
            }
            else
            {
                DB.ShowError();
            }


        }
        private void btnUnAccept_Click(object sender, System.EventArgs e)
        {
            _ko.UnComplete();
        }

        private void btnFiscalize_Click(object sender, System.EventArgs e)
        {
            _ko.Fiscalize();
        }

        private void btnEquaring_Click(object sender, EventArgs e)
        {
            _ko.SetEx("mode", "1");
            // This matches btnAccept_Click except for the mode value, so the save-then-complete
            // order and the error path are the same.
            if (_ko.Save(true))
            {
                _ko.Complete();
            }
            else
            {
                DB.ShowError();
            }
        }

        private void lnkSwClient_Click(object sender, EventArgs e)
        {

           
            soldaro.shop.frmClientSelect frmClientSelect = new soldaro.shop.frmClientSelect();
             // Limits the picker to clients whose clType is one of the listed values.
             frmClientSelect.SetCondition("clType in (0, 1, 3)");

          
            soldaro.shop.Client aClient=  frmClientSelect.SelectClient();
            // A null result means the user picked nothing, so the current client stays as it was.
            // The new choice is only written to the extra, and it is stored when the operation is
            // next saved.
            if (aClient != null)
            {
                _ko.SetEx("client", aClient.ID.ToString());
                lnkClient.Text = aClient.Name;
            }
        }
    }
}
