using System.Windows.Forms;

namespace soldaro.web.Orders
{
    /// <summary>
    /// Asks why the selected web orders are rejected; cancelling gives "".
    /// </summary>
    class frmReasonRequest : soldaro.shop.frmInputDialog
    {
        readonly TextBox txtReason;

        frmReasonRequest() { txtReason = AddField<TextBox>("Причина:"); }

        public static string GetReason()
        {
            using (var f = new frmReasonRequest())
                return f.Run("Отказ поставки", () => true) ? f.txtReason.Text.Trim() : "";
        }
    }
}
