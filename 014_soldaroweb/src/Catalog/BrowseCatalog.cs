/*
 * Adds a goods-browser entry with ID "laximo" that opens two search forms for an order.
 * Browse(Order) opens frmLaximoBrowser without a parent form. AttachRealization works only on
 * frmOrder: it checks the user's right, then adds an "Иномарки" submenu to the order's toolbar.
 * The submenu has one item for VIN search (frmLaximoBrowser) and one for article search
 * (frmFindOEM), and both pass the form's current order and the form itself.
 */
using System.Data.SqlClient;
using System.Drawing;
using soldaro.pos;
using soldaro.shop;
using DevExpress.XtraBars;
using vm.catalog.shared;
using vm.catalogservice.client;

namespace soldaro.web.Catalog {
    public class BrowseCatalog : GoodBrowser {

        public override string ID {
            get { return "laximo"; }
        }

        public override string Title {
            get { return "Иномарка"; }
        }

        public override AccessModes QuickAccess {
            get {
                return AccessModes.Manual;
            }
        }

        public override Image Icon {
            get { return Properties.Resources.bmw; }
        }

        public override bool CanNoModal {
            get {
                return true;
            }
        }

        public override void Browse(Order ord) {
            // A new browser instance is made for every call, and the null second argument means no
            // parent form.
            var _frmLaximoBrowser = new frmLaximoBrowser();
            _frmLaximoBrowser.Browse(ord, null);
        }

        public override void Browse(Order ord, System.Windows.Forms.Form parent) {
        }

        #region frmOrder attach

        public override void AttachRealization(System.Windows.Forms.Form form) {
            // Any other form type is ignored, so nothing is added to it.
            var fOrder = form as frmOrder;
            if(fOrder != null) {

                // The key is built from ID, giving "good_browse_laximo" here; any value other than
                // the exact string "True" leaves the order form without the submenu.
                if(Rights.GetRight("good_browse_" + ID) != "True") return;

                var barmenu = new BarSubItem(fOrder.barOrderEntry, "Иномарки");
                barmenu.ImageOptions.SvgImage = Properties.Resources.CustomerQuickSales;
                barmenu.PaintStyle = BarItemPaintStyle.CaptionGlyph;

                var binput = new BarButtonItem { Caption = "По VIN коду..." };
                // fOrder.CurrentOrder is read at click time rather than at attach time, so the
                // browser receives whichever order is open when the item is clicked.
                binput.ItemClick += delegate(object sender, ItemClickEventArgs args) {
                    var _frmLaximoBrowser = new frmLaximoBrowser();
                    _frmLaximoBrowser.Browse(fOrder.CurrentOrder, fOrder);
                };
                barmenu.AddItem(binput);

                var binput2 = new BarButtonItem { Caption = "По артикулу..." };
                binput2.ItemClick += delegate (object sender, ItemClickEventArgs args) {
                    var frm = new frmFindOEM();
                    frm.Browse(fOrder.CurrentOrder, fOrder);
                };
                barmenu.AddItem(binput2);

                fOrder.toolOrderEntry.AddItem(barmenu);
            }
        }
        
        #endregion
    }
}
