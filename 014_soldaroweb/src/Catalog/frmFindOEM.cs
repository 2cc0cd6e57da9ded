/*
 * A non-modal window takes a brand and a part number, asks the catalogue service for the part's
 * crosses, then passes the part and its crosses to the embedded grid for a stock search. Goods
 * selected in the grid are added to the order stored by Browse, so Browse must be called first.
 */
using System.Collections.Generic;
using System.Threading;
using System.Windows.Forms;
using soldaro.shop;
using taa.ui;
using vm.catalog.shared.Models;
using vm.catalog.shared.Requests;
using vm.catalog.shared.Responses;
using vm.catalogservice.client;

namespace soldaro.web.Catalog
{
    /// <summary>
    /// Finds the goods in stock for a part number and its catalogue crosses; a double-click adds one to the order.
    /// </summary>
    public class frmFindOEM : DevExpress.XtraEditors.XtraForm
    {
        readonly TextBox txtBrand = new TextBox { Width = 120 }, txtOEM = new TextBox { Width = 180 };
        readonly Button btnFind = new Button { Text = "Найти" };
        readonly GoodEndsControl ends = new GoodEndsControl { Dock = DockStyle.Fill };
        Order _order;

        public frmFindOEM()
        {
            Text = "Поиск по артикулу";
            Size = new System.Drawing.Size(800, 450);
            var top = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 32 };
            top.Controls.AddRange(new Control[] { new Label { Text = "Бренд:", AutoSize = true }, txtBrand, new Label { Text = "Артикул:", AutoSize = true }, txtOEM, btnFind });
            Controls.Add(ends);
            Controls.Add(top);
            AcceptButton = btnFind;
            btnFind.Click += btnFind_Click;
            // The lambda reads _order when the event fires, so it uses the order Browse last
            // stored.
            ends.SelectedGood += g => frmLaximoBrowser.AddGood(_order, g);
        }

        public void Browse(Order order, Form parent)
        {
            _order = order;
            Show(parent);
        }

        async void btnFind_Click(object sender, System.EventArgs e)
        {
            // A blank part number does nothing, but the brand may be blank.
            if (txtOEM.Text.Trim() == "") return;
            var detail = new Detail { Brand = txtBrand.Text.Trim(), OEM = txtOEM.Text.Trim(), Crosses = new List<Cross>() };
            await API.Execute(new FindCrosses { Brand = detail.Brand, OEM = detail.OEM }, r =>
            {
                // On any failure Crosses stays empty, so the search below still runs on the part
                // number alone. Catalogue errors are not shown to the user.
                if (r.IsOK) detail.Crosses = r.Deserialize<FindCrossesResult>().Crosses;
                else if (!r.Is(typeof(CatalogError))) UI.Error(r.Error, this);
            }, CancellationToken.None);
            ends.SearchEnds(detail);
        }
    }
}
