/*
 * Stores vehicles in the ImportVehicles table. Base Vehicle fields go in their own columns, while
 * brand, attributes and params go in an XML document saved as vehEx. Fill turns a row into an
 * object by reloading Ex and rebuilding Brand, Attributes and Params from it. The Vehicle
 * constructor does the reverse, building Ex from a Vehicle. Save writes the SQL from SaveSQL and,
 * on insert, stores the new identity in ID, so ID > 0 marks a stored row for later saves and for
 * Used. Set and Get need Ex to have a data root element.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using vm.catalog.shared.Models;
using System.Xml;
using soldaro.services;

namespace soldaro.web.Vehicles
{
    public class ImportVehicle : Vehicle
    {
        public int ID { get; set; }
        public int Client { get; set; }
        /// <summary>
        /// Each new instance gets a fresh GUID; Fill replaces it with the stored one.
        /// </summary>
        public Guid GUID { get; set; } = Guid.NewGuid();
        /// <summary>
        /// Holds XML shaped like &lt;data&gt;&lt;brand&gt;…&lt;/brand&gt;&lt;attrs&gt;&lt;item id
        /// name value/&gt;…&lt;/attrs&gt;&lt;props&gt;&lt;item id
        /// value/&gt;…&lt;/props&gt;&lt;/data&gt;, written whole to vehEx.
        /// </summary>
        public XmlDocument Ex { get; set; } = new XmlDocument();
        public string Catalog { get; set; } = "";
        public string SSD { get; set; } = "";
        /// <summary>
        /// Read from the row only; SaveSQL never writes it, and only Used changes it in the table.
        /// </summary>
        public DateTime LastUse { get; set; }


        /// <summary>
        /// Expects the reader to be on a row already, as GetVehicles and Find do after Read.
        /// </summary>
        public ImportVehicle(Session.ReaderArgs reader)
        {
            Fill(reader);
        }

        /// <summary>
        /// With id &gt; 0 the row is loaded if found; if none matches, Ex stays a document with no
        /// data root. With id &lt;= 0 the object starts new with an empty data root, so a later
        /// Save inserts.
        /// </summary>
        public ImportVehicle(int id)
        {
            if (id > 0)
            {
                soldaro.pos.Program.Session.ExecuteReader(string.Format("select * from [dbo].[ImportVehicles] where vehID = {0}", id), (reader) =>
                {
                    if (reader.IsOk && reader.Read())
                    {
                        Fill(reader);
                    }
                });
            }
            else Ex.LoadXml("<data />");
        }

        /// <summary>
        /// ID stays 0, so the first Save inserts this copy; catalog_id and ssd are read from
        /// v.Params by key and are also kept, with every other param, under props.
        /// </summary>
        public ImportVehicle(Vehicle v)
        {
            Source = v.Source;
            Catalog = v.Params["catalog_id"];
            Title = v.Title;
            Description = v.Description;
            SSD = v.Params["ssd"];
            VIN = v.VIN;

            Ex.LoadXml("<data />");
            // Set needs the data root that LoadXml has just created, and v.Brand must not be null
            // because Set calls ToString on it.
            Set("brand", v.Brand);

            // Only the attribute values are stored, each as an item with its Key as id; Fill
            // rebuilds the dictionary keys from that id.
            Ex["data"].AppendChild(Ex.CreateElement("attrs"));
            foreach (var item in v.Attributes.Values)
            {
                XmlElement x = (XmlElement)Ex["data"]["attrs"].AppendChild(Ex.CreateElement("item"));
                x.SetAttribute("id", item.Key);
                x.SetAttribute("name", item.Name);
                x.SetAttribute("value", item.Value);
            }
            Ex["data"].AppendChild(Ex.CreateElement("props"));
            foreach (var item in v.Params)
            {
                XmlElement x = (XmlElement)Ex["data"]["props"].AppendChild(Ex.CreateElement("item"));
                x.SetAttribute("id", item.Key);
                x.SetAttribute("value", item.Value);
            }
        }

        private void Fill(Session.ReaderArgs reader)
        {
            ID = (int)reader.Values["vehID"];
            GUID = (Guid)reader.Values["vehGUID"];
            Client = (int)reader.Values["vehClient"];
            Source = (string)reader.Values["vehSource"];
            Title = (string)reader.Values["vehTitle"];
            Description = (string)reader.Values["vehDescription"];
            VIN = (string)reader.Values["vehVIN"];
            Catalog = (string)reader.Values["vehCatalog"];
            SSD = (string)reader.Values["vehSSD"];
            LastUse = (DateTime)reader.Values["vehLastUse"];
            Ex.LoadXml((string)reader.Values["vehEx"]);
            // LoadXml must run before Get and the loops below, because they read the newly loaded
            // document.
            Brand = Get("brand");

            if (Ex["data"]["attrs"] != null)
            {
                foreach (object node in Ex["data"]["attrs"].ChildNodes)
                {
                    // Child nodes that are not elements, such as text or comments, are skipped.
                    XmlElement xe = node as XmlElement;
                    if (xe != null)
                    {
                        if (Attributes == null) Attributes = new Dictionary<string, ItemAttribute>();
                        ItemAttribute attr = new ItemAttribute();
                        attr.Key = xe.GetAttribute("id");
                        attr.Name = xe.GetAttribute("name");
                        attr.Value = xe.GetAttribute("value");
                        this.Attributes.Add(attr.Key, attr);
                    }
                }
            }

            if (Ex["data"]["props"] != null)
            {
                foreach (object node in Ex["data"]["props"].ChildNodes)
                {
                    XmlElement xe = node as XmlElement;
                    if (xe != null)
                    {
                        if (Params == null) Params = new Dictionary<string, string>();
                        Params.Add(xe.GetAttribute("id"), xe.GetAttribute("value"));
                    }
                }
            }
        }

        /// <summary>
        /// Creates the named child of data on first use and overwrites its text after that:
        /// Set("brand", "X") on &lt;data /&gt; gives
        /// &lt;data&gt;&lt;brand&gt;X&lt;/brand&gt;&lt;/data&gt;.
        /// </summary>
        public void Set(string name, object value)
        {
            if (Ex["data"][name] == null) Ex["data"].AppendChild(Ex.CreateElement(name));
            Ex["data"][name].InnerText = value.ToString();
        }

        /// <summary>
        /// Returns def only when the child is absent; an existing empty element returns an empty
        /// string.
        /// </summary>
        public string Get(string name, string def = "")
        {
            if (Ex["data"][name] == null) return def; else return Ex["data"][name].InnerText;
        }

        /// <summary>
        /// One column list feeds both statements: ID &gt; 0 gives an UPDATE of that row, otherwise
        /// an INSERT; vehID and vehLastUse are not in the list.
        /// </summary>
        public string SaveSQL()
        {
            soldaro.services.SQL.classSQLCollection c = new soldaro.services.SQL.classSQLCollection();
            c.Add("vehGUID", GUID, false);
            c.Add("vehClient", Client, false);
            c.Add("vehSource", Source, false);
            if (Description.Length > 2000)
            {
                c.Add("vehDescription", Description.Substring(0, 500), false); // ограничение столбца с описанием
            }
            else c.Add("vehDescription", Description, false);
            c.Add("vehTitle", Title, false);
            c.Add("vehVIN", VIN, false);
            c.Add("vehCatalog", Catalog, false);
            c.Add("vehSSD", SSD, false);
            // The whole XML document goes into vehEx, so brand, attrs and props are saved
            // together.
            c.Add("vehEx", Ex.InnerXml, false);

            if (ID > 0)
            {
                // UPDATE
                return string.Format("update ImportVehicles {0} where vehID = {1}", c.UpdateData(), ID);
            }
            else return "insert into ImportVehicles " + c.InsertData();
        }

        public void Used()
        {
            soldaro.pos.Program.Session.Execute(string.Format("update [dbo].[ImportVehicles] set vehLastUse = getdate() where vehID = {0}", ID), false, null);
        }

        /// <summary>
        /// For updates, success means Session reports no exception afterwards; for inserts, it
        /// means a positive identity came back, which is stored in ID so that later saves update.
        /// </summary>
        public bool Save()
        {
            string sql = SaveSQL();
            if (ID > 0)
            {
                // UPDATE
                soldaro.pos.Program.Session.Execute(sql, false, null);
                return soldaro.pos.Program.Session.LastException == null;
            }
            else
            {
                // The identity query runs in the same batch as the insert; a result of 0 or less
                // leaves ID at 0 and returns false.
                int newid = Convert.ToInt32(soldaro.pos.Program.Session.ExecuteScalar(sql + " select @@identity", false, null));
                if (newid > 0)
                {
                    this.ID = newid;
                    return true;
                }
                else return false;
            }
        }

        /// <summary>
        /// Builds one object per row returned by dbo.import_getvehicles; with no rows the list is
        /// empty, never null.
        /// </summary>
        public static List<ImportVehicle> GetVehicles(int clientid)
        {
            List<ImportVehicle> result = new List<ImportVehicle>();
            soldaro.pos.Program.Session.ExecuteReader(string.Format("exec dbo.import_getvehicles {0}", clientid), (reader) =>
            {
                while (reader.Read())
                {
                    result.Add(new ImportVehicle(reader));
                }
            });
            return result;
        }

        public static ImportVehicle Find(string vin)
        {
            ImportVehicle result = null;
            // Single quotes in vin are doubled so the value stays inside the SQL string literal,
            // and a null vin is searched as an empty string; only the first matching row is
            // returned, or null if none matches.
            soldaro.pos.Program.Session.ExecuteReader("select * from [dbo].[ImportVehicles] where [vehVIN] = '" + (vin ?? "").Replace("'", "''") + "'", (reader) =>
            {
                if (reader.Read())
                {
                    result = new ImportVehicle(reader);
                }
            });

            return result;
        }
    }
}
