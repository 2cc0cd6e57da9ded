/*
 * Represents one row of [dbo].[WebPrices], a named price list with active and admin-only flags,
 * loaded from a reader or by id and saved back through generated SQL. Passing -1 to the id
 * constructor marks the object as new, and SaveSQL then builds an insert; otherwise it builds an
 * update keyed on the loaded wedID. After a successful insert, Save keeps the returned identity so
 * later saves update the same row. Edit hands the object to frmWebPrice for editing.
 */
using System;
using System.Linq;
using soldaro.services;
using soldaro.services.SQL;
namespace soldaro.web.Prices
{
   public class WebPrices
    {
        public int ID
        {
            get { return _id; }
        }
        private int _id;
        public bool Admin { get; set; }
        private void Fill(soldaro.services.Session.ReaderArgs reader)
        {
            _id = (int)reader.get_Values("wedID");
            this.Guid = (System.Guid)reader.get_Values("wedGUID");
            this.Title = (string)reader.get_Values("wedTitle");
            this.Active = (bool)reader.get_Values("wedActive");
            this.Admin = (bool)reader.get_Values("wedAdmin");
        }
        public Guid Guid { get; set; } = System.Guid.NewGuid();        
        public string Title { get; set; } = "";
        public bool Active { get; set; } = true;        
        public WebPrices(soldaro.services.Session.ReaderArgs reader)
        {
            this.Fill(reader);
        }        
        private bool _isnew;
        /// <summary>
        /// Callers can test this to tell an unsaved list from one that already has a database id.
        /// </summary>
        public bool IsNew { get { return _isnew; } }
        public WebPrices(int id)
        {
            if (id == -1)
            {
                _isnew = true;
            }
            else
            {
                soldaro.pos.Program.Session.ExecuteReader(string.Format("select * from [dbo].[WebPrices] where [wedID] = {0}", id), delegate (soldaro.services.Session.ReaderArgs e)
                {
                    if (e.IsOk)
                    {
                        if (e.Read())
                        {
                            this.Fill(e);
                        }
                    }
                });
            }
        }
        public string SaveSQL()
        {
            classSQLCollection sql = new classSQLCollection();
            sql.Add("wedGUID", Guid);
            sql.Add("wedTitle", Title);
            sql.Add("wedActive", Active);
            sql.Add("wedAdmin", Admin);

            if (_isnew)
            {
                // The trailing semicolon separates the insert from the identity query that Save
                // appends directly after it.
                return string.Format("insert into [dbo].[WebPrices] {0};", sql.InsertData());
            }
            else
                return string.Format("update [dbo].[WebPrices] {0} where wedID = {1};", sql.UpdateData(), _id);
        }
        public bool Save()
        {
            if (_isnew)
            {
                _id = Convert.ToInt32(DB.Session.ExecuteScalar(SaveSQL() + "select @@identity"));
                if (_id > 0)
                {
                    _isnew = false;
                    return true;
                }
                return false;
            }
            else
            {
                DB.Session.Execute(this.SaveSQL());
                // An update counts as successful when the session recorded no exception; the
                // affected row count is not checked.
                return DB.Session.LastException == null;
               
            }
        }
        public bool Edit()
        {
            frmWebPrice frm = new frmWebPrice();
            // Returns whatever the editor dialog reports; frmWebPrices reloads its grid only when
            // this is true.
            return frm.Edit(this);
        }


    }
}
