namespace soldaro.web.Properties
{
    internal static class Resources
    {
        private static global::System.Resources.ResourceManager resourceMan;
        internal static global::System.Resources.ResourceManager ResourceManager =>
            resourceMan ?? (resourceMan = new global::System.Resources.ResourceManager("soldaro.web.Properties.Resources", typeof(Resources).Assembly));
        internal static global::System.Drawing.Bitmap bmw => (global::System.Drawing.Bitmap)ResourceManager.GetObject("bmw");
        internal static global::DevExpress.Utils.Svg.SvgImage bo_price => (global::DevExpress.Utils.Svg.SvgImage)ResourceManager.GetObject("bo_price");
        internal static global::DevExpress.Utils.Svg.SvgImage CustomerQuickSales => (global::DevExpress.Utils.Svg.SvgImage)ResourceManager.GetObject("CustomerQuickSales");
        internal static global::DevExpress.Utils.Svg.SvgImage functionsweb => (global::DevExpress.Utils.Svg.SvgImage)ResourceManager.GetObject("functionsweb");
    }
}
