/*
 * Finds in-stock goods for a catalog detail and its cross numbers and shows them in the grid.
 * SearchEnds gathers the detail's brand/OEM pairs and hands them to FindGoodsFull, which builds
 * one SQL batch, runs it on a worker thread and turns each returned row into a GoodEnd. Rows that
 * share the detail's brand or OEM get Highlight set, which the grid's format rule paints khaki. A
 * left double-click on a row raises SelectedGood with that row's GoodEnd.
 */
namespace soldaro.web.Catalog
{
    using DevExpress.XtraEditors;
    using soldaro.pos;
    using soldaro.services;
    using System;
    using System.Collections.Generic;
    using System.Threading;
    using System.Threading.Tasks;
    using System.Windows.Forms;
    using taa.ui;
    using vm.catalog.shared;
    using vm.catalog.shared.Models;
    using vm.catalog.shared.Requests;
    using vm.catalog.shared.Responses;
    using vm.catalogservice.client;

    /// <summary>
    /// Контрол замен
    /// </summary>
    public partial class GoodEndsControl : XtraUserControl
    {
        #region Event

        /// <summary>
        /// Выбрали товар
        /// </summary>
        public event Action<GoodEnd> SelectedGood;

        #endregion

        /// <summary>
        /// Конструктор
        /// </summary>
        public GoodEndsControl()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Поиск замен
        /// </summary>
        public async void SearchEnds(Detail detail)
        {
            // The grid stays disabled and the progress panel visible until the search ends; both
            // are restored after the catch, so a failed search does not leave the control locked.
            this.grdCrosses.Enabled = false;
            this.prgLoading.Show();
            try
            {
                List<BrandOEM> crosses = new List<BrandOEM>();
                // A null Crosses list is treated as empty, so only the detail's own brand/OEM pair
                // is searched.
                if(detail.Crosses!=null)
                {
                    foreach(var c in detail.Crosses)
                    {
                        crosses.Add(new BrandOEM(c.Brand, c.OEM));
                    }
                }
                var items = await this.FindGoodsFull(detail.Brand, detail.OEM, crosses);
                foreach(var i in items)
                {
                    // A row matches if either field is equal, so it is enough for the brand alone
                    // or the OEM alone to match.
                    if (i.Brand == detail.Brand || i.OEM == detail.OEM)
                    {
                        i.Highlight = true;
                    }
                }
                this.grdCrosses.DataSource = items;
            }
            catch (Exception ex)
            {
                // Errors are shown to the user and swallowed, so the grid keeps its previous
                // DataSource.
                UI.Error(ex);
            }
            this.prgLoading.Hide();
            this.grdCrosses.Enabled = true;
        }

        public class BrandOEM
        {
            public string Brand; public string OEM;

            public BrandOEM() { }

            public BrandOEM(string brand, string oem) { Brand = brand; OEM = oem; }
        }

        /// <summary>
        /// Doubles single quotes so values can sit inside the quoted SQL literals built below; null
        /// stays null and concatenates as an empty string.
        /// </summary>
        static string EscapeSql(string value)
        {
            return value?.Replace("'", "''");
        }

        async Task<List<GoodEnd>> FindGoodsFull(string brand, string oem, List<BrandOEM> crosses)
        {
            List<GoodEnd> items = new List<GoodEnd>();
            // The searched pair always goes first as a single-row insert; crosses follow in
            // separate inserts.
            var query = "insert into @couples values('"+EscapeSql(brand)+"', '"+EscapeSql(oem)+"')";
            var count = 0;
            foreach (var c in crosses)
            {
                // A count of 0 starts a new insert statement, so each VALUES list holds at most
                // 100 rows. For example, 250 crosses give three inserts of 100, 100 and 50 rows.
                if(count == 0)
                {
                    query += "\r\n insert into @couples values";
                }
                else
                {
                    query += ",";
                }
                query += "('" + EscapeSql(c.Brand) + "', '" + EscapeSql(c.OEM) + "')";
                count++;
                if(count==100)
                {
                    count = 0;
                }
            }

            // The synchronous ExecuteReader runs on a pool thread so the UI thread stays free;
            // items is filled in its callback and is complete once the await returns.
            await Task.Run(() =>
            {
                // The table variable must be declared before the inserts in query, and the
                // procedure receives it together with the searched pair and the current warehouse.
                var q = $@"declare @couples as dbo.import_brandoem
    {query}
    exec  dbo.import_getends '{EscapeSql(brand)}', '{EscapeSql(oem)}', @couples, {shop.DevisionServices.CurrentDevision.Warehouse}";
                Program.Session.ExecuteReader(q, (result) =>
                    {
                        if (result.IsOk)
                        {
                            while (result.Read())
                            {
                                GoodEnd g = new GoodEnd(result);
                                items.Add(g);
                            }
                        }
                        else
                        {
                            // On failure, items stays empty and the caller shows an empty grid
                            // after this message.
                            UI.Error(Program.Session.LastException.Message);
                        }
                    }, 60);
            });
            return items;
        }

        /// <summary>
        /// Tries the quick procedure first and falls back to the catalog API plus FindGoodsFull
        /// only when it returns no goods.
        /// </summary>
        async Task<List<GoodEnd>> FindGoods(string brand, string oem)
        {
            bool havequick = false;
            List<GoodEnd> items = new List<GoodEnd>();
            Program.Session.ExecuteReader($"exec dbo.import_getendsquick '{EscapeSql(brand)}', '{EscapeSql(oem)}', {shop.DevisionServices.CurrentDevision.Warehouse}", (result) =>
            {
                if (result.IsOk)
                {
                    while (result.Read())
                    {
                        // A first column named result marks a reply without goods, so reading
                        // stops and havequick stays false.
                        if (result.Reader.GetName(0) == "result") return;
                        havequick = true;
                        GoodEnd e = new GoodEnd(result);
                        items.Add(e);
                    }
                }
            }, 60
                        );
            if (!havequick)
            {
                await API.Execute(new FindCrosses
                {
                    Brand = brand,
                    OEM = oem
                }, result =>
                {
                    if (result.IsOK)
                    {
                        var cs = result.Deserialize<FindCrossesResult>();
                        List<BrandOEM> crosses = new List<BrandOEM>();
                        foreach (Cross c in cs.Crosses)
                        {
                            crosses.Add(new BrandOEM(c.Brand, c.OEM));
                        }
                        // Blocks on the full search inside the API callback and replaces the list
                        // with its result.
                        items = this.FindGoodsFull(brand, oem, crosses).Result;
                    }
                    else
                    {
                        if (result.Is(typeof(CatalogError)))
                        {
                            var error = result.Deserialize<CatalogError>();
                            UI.Error(error.Description, this);
                        }
                        else
                        {
                            UI.Error(result.Error, this);
                        }
                    }

                }, CancellationToken.None);
            }
            return items;
        }

        private void gridView1_RowClick(object sender, DevExpress.XtraGrid.Views.Grid.RowClickEventArgs e)
        {
            // Only a left double-click selects, and the click is marked handled before the event
            // is raised.
            if (e.Button == MouseButtons.Left && e.Clicks == 2)
            {
                e.Handled = true;
                var goodEnd = (GoodEnd)this.gridView1.GetRow(e.RowHandle);
                SelectedGood?.Invoke(goodEnd);
            }
        }
    }
}
