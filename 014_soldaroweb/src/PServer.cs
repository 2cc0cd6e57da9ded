/*
 * Sends one GET request to a mapped server root with an action query parameter and returns the
 * response body; ReloadPrices sends action reloadprices and ignores the reply.
 */
using System;

namespace soldaro.web
{
    internal class PServer
    {
               private static string _root = soldaro.pos.WebHosts.Map("http://products.net.velledor.example:7848/");

        private static string execute(string action)
        {
            string r = "";

            System.Net.WebClient w = new System.Net.WebClient();
            // For action reloadprices the request goes to the root followed by
            // ?action=reloadprices.
            r = w.DownloadString(new Uri(string.Format("{0}?action={1}", _root, action)));

            w.Dispose(); w = null;
            return r;
        }

        public static void ReloadPrices()
        {
            execute("reloadprices"); 
        }
    }
}
