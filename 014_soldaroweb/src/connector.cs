/*
 * Plugs an online-store module into the POS as a sales journal with ID web. It declares three
 * rights groups and adds a ribbon group with order-journal and prices buttons to the sales page.
 * On each login it enables those buttons from the user's rights. The constructor only creates the
 * ribbon items; OnConnect places them and subscribes the click and login handlers, so the buttons
 * do nothing before it runs.
 */
namespace soldaro.web
{
    internal class connector : soldaro.pos.classEmptyJournal
    {

        /// <summary>
        /// Built on the first GetRightsDefinition call and returned unchanged after that.
        /// </summary>
        private soldaro.pos.RightsDefinitions _rd = null;

        public override string ID
        {
            get { return "web"; }
        }

        public override string Name
        {
            get { return "Интернет-магазин"; }
        }

        public override bool IsEnabled
        {
            get { return true; }
        }

        public override soldaro.pos.classEmptyJournal.JournalScope Scope
        {
            get { return JournalScope.jrnSales; }
        }

        public override soldaro.pos.RightsDefinitions GetRightsDefinition()
        {
            if (_rd != null) return _rd;
            // The ids webj_access and web_pricedic declared below, each with default False, must
            // match the keys read in rightsRefresh.
            _rd = new soldaro.pos.RightsDefinitions(ID);
            
            _rd.AddGroup("web_primary", "Управление").
                AddRight("web_manage", "Управление интернет-магазином", "False");

            soldaro.pos.RightsDefinitions.RightGroup rgJournal = _rd.AddGroup("web_journal", "Журнал заказов");
            rgJournal.AddRight("webj_access", "Доступ к журналу заказов", "False");

            soldaro.pos.RightsDefinitions.RightGroup rgPrices = _rd.AddGroup("web_prices", "Цены");
            rgPrices.AddRight("web_pricedic", "Управление уровнем цен", "False");
            return _rd;
        }

        private void rightsRefresh()
        {
            // Rights come back as strings, and only an exact True enables a button; the default
            // False or any other text disables it.
            btnJournal.Enabled = soldaro.pos.Rights.GetRight("webj_access") == "True";
            btnPriceDic.Enabled = soldaro.pos.Rights.GetRight("web_pricedic") == "True";
        }

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup grpWeb;
        private DevExpress.XtraBars.BarButtonItem btnJournal;
        private DevExpress.XtraBars.BarButtonItem btnPriceDic;

        public connector()
            : base()
        {
            grpWeb = new DevExpress.XtraBars.Ribbon.RibbonPageGroup() { ShowCaptionButton = false, Text = "Интернет-заказы" };

            btnJournal = new DevExpress.XtraBars.BarButtonItem() { Caption = "Журнал заказов", RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large };
            btnJournal.ImageOptions.SvgImage = global::soldaro.web.Properties.Resources.functionsweb;
            btnPriceDic = new DevExpress.XtraBars.BarButtonItem()  { Caption = "Цены", RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText };
            btnPriceDic.ImageOptions.SvgImage = global::soldaro.web.Properties.Resources.bo_price;
        }

        private soldaro.web.Orders.frmOrders _orders = null;

        /// <summary>
        /// Each call adds the group to the sales ribbon page and subscribes the handlers again.
        /// </summary>
        public override void OnConnect()
        {
            soldaro.pos.Program.PrimaryWindow.ripSales.Groups.Add(grpWeb);
            grpWeb.ItemLinks.Add(btnJournal);
            grpWeb.ItemLinks.Add(btnPriceDic);

            btnJournal.ItemClick += BtnJournal_ItemClick;
            btnPriceDic.ItemClick += BtnPriceDic_ItemClick;
            soldaro.pos.GlobalAutentification.UserIn += GlobalAutentification_UserIn;
        }

        private void BtnPriceDic_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Creates a new prices dialog on each click and shows it modally over the primary
            // window.
            soldaro.web.Prices.frmWebPrices w = new soldaro.web.Prices.frmWebPrices();
            w.ShowDialog(soldaro.pos.Program.PrimaryWindow);
        }


        private void GlobalAutentification_UserIn(soldaro.services.Session s)
        {
            rightsRefresh();
        }

        private void BtnJournal_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Keeps a single journal window: a new one is made when none exists or the last one
            // was closed and disposed; otherwise the open one is brought forward.
            if ((_orders == null) || (_orders.IsDisposed))
            {
                _orders = new Orders.frmOrders() { MdiParent = soldaro.pos.Program.PrimaryWindow };
                _orders.Show();
            }
            else
                _orders.Activate();
        }
    }
}
