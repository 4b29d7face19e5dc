// Stands in for the Visual WebGUI web host: one HttpContext with an in-process session for the program's user,
// the session's logon state, the request arguments (from the command line), and the switch between the logon
// form and the main form named in the settings (appSettings LogonForm and MainForm).
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.SessionState;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    public static class Host
    {
        public static SessionHandle Session { get; } = new SessionHandle();
        public static ContextHandle Context { get; } = new ContextHandle();
        static WF.Form current;

        /// <summary>Creates the context and returns the logon form to show first.</summary>
        public static WF.Form Start(IEnumerable<string> args)
        {
            CreateContext(args);
            return current = CreateForm("LogonForm");
        }

        /// <summary>Creates HttpContext.Current with a new session, and the arguments from name=value pairs.</summary>
        public static void CreateContext(IEnumerable<string> args)
        {
            Context.Arguments.Clear();
            foreach (var arg in args ?? Enumerable.Empty<string>())
            {
                int i = arg.IndexOf('=');
                if (i > 0) Context.Arguments[arg.Substring(0, i)] = arg.Substring(i + 1);
            }
            Session.isLoggedOn = false;
            NewSession();
        }

        static void NewSession()
        {
            var context = new HttpContext(new HttpRequest("", "http://localhost/", ""), new HttpResponse(TextWriter.Null));
            var state = new HttpSessionStateContainer(Guid.NewGuid().ToString("N"), new SessionStateItemCollection(),
                new HttpStaticObjectsCollection(), 20, true, HttpCookieMode.UseCookies, SessionStateMode.InProc, false);
            SessionStateUtility.AddHttpSessionStateToContext(context, state);
            HttpContext.Current = context;
        }

        static WF.Form CreateForm(string setting)
        {
            string name = ConfigurationManager.AppSettings[setting];
            var type = AppDomain.CurrentDomain.GetAssemblies().Select(a => a.GetType(name)).First(t => t != null);
            return (WF.Form)Activator.CreateInstance(type);
        }

        // Runs after the event that changed the logon state, as the next request would.
        static void Switch()
        {
            var old = current;
            if (Session.IsLoggedOn)
                current = CreateForm("MainForm");
            else
            {
                NewSession();
                current = CreateForm("LogonForm");
            }
            current.Show();
            old.Close();
        }

        public class SessionHandle
        {
            internal bool isLoggedOn;

            public string SessionID => HttpContext.Current?.Session?.SessionID;

            public bool IsLoggedOn
            {
                get => isLoggedOn;
                set
                {
                    if (value == isLoggedOn) return;
                    isLoggedOn = value;
                    if (current != null && current.IsHandleCreated) current.BeginInvoke(new Action(Switch));
                }
            }
        }

        public class ContextHandle
        {
            public NameValueCollection Arguments { get; } = new NameValueCollection();
        }
    }
}
