/*
 * Defines good type 33, whose name can be edited on every order entry and whose articul is shown.
 * When printed, its cell shows only the entry's name. Height and drawing both take their text from
 * getTitle, so the measured height matches what is drawn.
 */
using soldaro.shop;

namespace soldaro.web.Good
{
    using soldaro.services;
    using soldaro.shop;
    using System.Windows.Forms;
    using soldaro.pos;
    using Xceed.Grid;
    using System.Data.SqlClient;
    using System.Drawing;


    class GoodWeb:Good
    {
        public override int ID
        {
            get
            {
                return 33;
            }
        }

        public override string Name
        {
            get { return "Интернет-заказ"; }
        }

        public override Good.NameEditModes NameEditMode
        {
            get
            {
                return NameEditModes.@internal;
            }
        }

        public override bool AllowEditName(OrderEntry ore)
        {
            return true;
        }

        public override bool ShowArticul
        {
            get
            {
                return true;
            }
        }

        #region Модель печати

        static string getTitle(soldaro.shop.OrderEntry oe)
        {
            return oe.Name;
        }

        public override int GetRenderHeight(int ew, Graphics g, OrderEntry oe, Font deffont)
        {
            var title = getTitle(oe);
            // The width ew is not passed to MeasureString, so the name is measured with no width
            // limit; the height is then cut to an int.
            return (int)g.MeasureString(title, deffont).Height;
        }

        public override void Render(Cell c, Graphics g, OrderEntry oe)
        {
            var title = getTitle(oe);

            // The text is drawn in the cell's own font, inset 2 px from the left and 3 px from the
            // top.
            g.DrawString(title, c.Font, Brushes.Black, 2, 3);
        }
        #endregion
    }

}
