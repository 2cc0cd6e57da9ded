/*
 * Exposes the POS program's shared session and shows that session's last exception, if any, as an
 * error.
 */
using taa.ui;
using soldaro.services;

namespace soldaro.web
{
    class DB
    {
        public static Session Session { get { return soldaro.pos.Program.Session; } }

        public static void ShowError()
        {
            if (Session.LastException != null) UI.Error(Session.LastException);
        }
    }
}
