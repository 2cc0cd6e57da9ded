/*
 * Maps one row of [dbo].[WebPricesEntry], which holds a sum, a discount and a vendor tied to a
 * price id, to an object that can be loaded and written back. An entry is either built from a
 * reader already on a row or loaded by id, and id 0 marks it as new. SaveSQL turns the properties
 * into an insert or an update depending on that new flag. Save runs it, and a successful insert
 * moves the entry into update mode using the identity the database returned.
 */
using System;
using soldaro.services;
using soldaro.services.SQL;

namespace soldaro.web.Prices
{
    class WebPriceEntry
    {
        public int ID
        {
            get { return _id; }
        }
        private int _id;
        public int PriceID { get; set; }
        public decimal Sum { get; set; }
        public decimal Discount { get; set; }
        /// <summary>
        /// New entries get a fresh Guid here; fill overwrites it for loaded rows.
        /// </summary>
        public Guid Guid { get; set; } = Guid.NewGuid();
        public int Vendor { get; set; }
        private bool _isnew;
        public WebPriceEntry(int id)
        {
            // If no row has this id, the properties keep their defaults and _isnew stays false, so
            // SaveSQL builds an update.
            if (id == 0)
            {
                _isnew = true;
            }
            else
            {
                DB.Session.ExecuteReader(string.Format("select * from [dbo].[WebPricesEntry] where [wpeID] = {0}", id), delegate (Session.ReaderArgs e)
                {
                    if (e.IsOk)
                    {
                        if (e.Read())
                        {
                            this.fill(e);
                        }
                    }
                    else
                    {
                        DB.ShowError();
                    }
                });
            }
        }
        public WebPriceEntry(Session.ReaderArgs reader)
        {
            this.fill(reader);
        }
        private void fill(Session.ReaderArgs reader)
        {
            // Each value is unboxed directly, so every column's type must match its cast exactly
            // (int, Guid or decimal), or the cast throws.
            _id = (int)reader.get_Values("wpeID");
            this.Guid = (Guid)reader.get_Values("wpeGUID");
            this.PriceID = (int)reader.get_Values("wpePrice");
            this.Sum = (decimal)reader.get_Values("wpeSum");
            this.Discount = (decimal)reader.get_Values("wpeDiscount");
            this.Vendor = (int)reader.get_Values("wpeVendor");
        }
        public string SaveSQL()
        {
            classSQLCollection sql = new classSQLCollection();
            sql.Add("wpeGUID", this.Guid);
            sql.Add("wpePrice", PriceID);
            sql.Add("wpeSum", Sum);
            sql.Add("wpeDiscount", Discount);
            sql.Add("wpeVendor", Vendor);
            if (_isnew)
            {
                return string.Format("insert into [dbo].[WebPricesEntry] {0}", sql.InsertData());
            }
            else
                return string.Format("update [dbo].[WebPricesEntry] {0} where wpeID = {1}", sql.UpdateData(), _id);
        }
        public bool Save()
        {
            if (_isnew)
            {
                // The identity query runs in the same batch as the insert, so the scalar returned
                // is the new wpeID.
                _id = Convert.ToInt32(DB.Session.ExecuteScalar(SaveSQL() + " select @@identity"));
                if (_id > 0)
                {
                    _isnew = false;
                    return true;
                }
                return false;
            }
            return DB.Session.Execute(SaveSQL()) > 0;
        }
    }
}
