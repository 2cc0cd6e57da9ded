/*
 * Registers cash-register operation type 110, a wallet top-up, as a receiving operation that must
 * be fiscalized and needs no signature. Editing opens frmKKMOperationWalletCreate, and that
 * dialog's result becomes the return value of Edit.
 */
using System;

namespace soldaro.web.KKM
{
    using System;
    using soldaro.pos;
    using soldaro.services;
    using soldaro.shop;
    using System.Windows.Forms;
    using soldaro.buh;
    using taa.ui;
    using DevExpress.XtraEditors;


    class KKMOperationWallet:KKMOperationType
    {
        public KKMOperationWallet():base()
        {
            // The completion event is static, so every instance adds its own handler; the handler
            // compares each completed operation's Type with this type's ID.
            KKMOperations.OnComplete += KKMOperations_OnComplete;
        }

        private void KKMOperations_OnComplete(KKMOperations.OperationArgs e)
        {
            if (e.operation.Type == this.ID)
            {
            }   
        }

        public override int ID
        {
            get
            {
                return 110;
            }
        }

        public override string Name
        {
            get
            {
                return "Пополнение интерент-кошелька";
            }
        }

        public override bool Edit(KKMOperations ko)
        {
            var frmKKMOperationWalletCreate = new frmKKMOperationWalletCreate();
            // This is true only when the dialog closes with OK, and the dialog sets OK whenever
            // the operation is no longer new.
            return frmKKMOperationWalletCreate.Edit(ko);


        }

        public override KKMModes KKMMode
        {
            get
            {
                return KKMModes.Receive;
            }
        }

        public override bool MustFiscal
        {
            get
            {
                return true;
            }
        }

        public override bool MustSign
        {
            get
            {
                return false;
            }
        }
    }
}
