/*
 * Loads one row of dbo.WebOrder by ID into an object whose properties mirror its columns. The
 * constructor runs the query, and its callback reads the first row through Fill. A query that
 * succeeds but finds no row throws. A failed query shows the DB error and leaves every field at
 * its default.
 */
using DevExpress.XtraEditors;
using DevExpress.XtraExport.Helpers;
using soldaro.buh;
using soldaro.pos;
using soldaro.services;
using soldaro.shop;
using System;
using System.Data.SqlClient;
using taa.ui;
using vm.catalog.shared;
using vm.catalogservice.client;

namespace soldaro.web.Orders
{
    class WebOrders
    {
        int _id;
        public void Fill(soldaro.services.Session.ReaderArgs reader)
        {
            // Each column is cast directly to its type; only worLink is checked for DBNull, which
            // becomes Guid.Empty.
            _id = (int)reader.Values["worID"];
            this.guid = (Guid)reader.Values["worGUID"];
            if (reader.Values["worLink"]  is System.DBNull)
                this.link = Guid.Empty;
            else
                this.link = (Guid)reader.Values["worLink"];
            this.source = (int)reader.Values["worSource"];
            this._created = (DateTime)reader.Values["worCreated"];
            this.code = (int)reader.Values["worCode"];
            this.client = (int)reader.Values["worClient"];
        }

        public WebOrders(int id)
        {
            // The int id is put into the SQL text as a one-value IN list, and 60 is passed as the
            // last argument to ExecuteReader.
            DB.Session.ExecuteReader("select * from  [dbo].[WebOrder] where [worID] in (" + id + ")",
                           delegate (soldaro.services.Session.ReaderArgs e)
                           {
                               if (e.IsOk)
                               {
                                   if (e.Read())
                                   {
                                       Fill(e);
                                   }
                                   else
                                   {
                                       throw new Exception("Заказ не найден");
                                   }
                               }
                               else
                               {
                                   // After a failed query, id stays 0 and created keeps the time
                                   // the object was constructed.
                                   DB.ShowError();
                               }
                           }, 60);
        }

        public int id
        {
            get
            {
                return _id;
            }
        }
        public Guid guid { get; set; }
        public Guid link { get; set; }
        public int source { get; set; }

        /// <summary>
        /// This starts as the construction time so that an object that was never filled still
        /// returns a date; Fill overwrites it with worCreated.
        /// </summary>
        DateTime _created = DateTime.Now;
        public DateTime created {
            get
            {
                return _created;
            } 
        }
        public int code { get; set; }
        public int client { get; set; }
    }
}
