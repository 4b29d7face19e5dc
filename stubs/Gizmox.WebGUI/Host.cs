// Stands in for the Visual WebGUI web host: one HttpContext with an in-process session for the program's user,
// the session's logon state, the request arguments (from the command line), and the switch between the logon
// form and the main form named in the settings (appSettings LogonForm and MainForm).
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Globalization;
using System.Threading;
using System.Web;
using System.Web.Configuration;
using System.Security.Principal;
using System.Web.Security;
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
            // As in the web host, an error in one event is shown to the user and the session goes on.
            WF.Application.ThreadException -= ShowError;
            WF.Application.ThreadException += ShowError;
            CreateContext(args);
            return current = CreateForm("LogonForm");
        }

        static void ShowError(object sender, ThreadExceptionEventArgs e) => Download.Tell("Erro", e.Exception.Message);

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
            // A new session drops a switch of forms still pending from the last one.
            WF.Application.Idle -= SwitchWhenIdle;
            NewSession();
            // Every request ran in the culture of the settings' globalization section.
            var globalization = (GlobalizationSection)ConfigurationManager.GetSection("system.web/globalization");
            if (!string.IsNullOrEmpty(globalization?.Culture))
                CultureInfo.DefaultThreadCurrentCulture = Thread.CurrentThread.CurrentCulture = new CultureInfo(globalization.Culture);
            if (!string.IsNullOrEmpty(globalization?.UICulture))
                CultureInfo.DefaultThreadCurrentUICulture = Thread.CurrentThread.CurrentUICulture = new CultureInfo(globalization.UICulture);
        }

        static void NewSession()
        {
            // System.Web reads its settings as those of a web application rooted at the program folder; without
            // this it fails to read any setting while a context is current. The program's .config stays the source.
            AppDomain.CurrentDomain.SetData(".appVPath", "/");
            AppDomain.CurrentDomain.SetData(".appPath", AppDomain.CurrentDomain.BaseDirectory);
            // Mono's System.Web also puts its own configuration system in place, which reads the settings of the
            // process's entry program; the settings stay those of the program's (or the tests') .config file.
            var configSystem = typeof(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic | BindingFlags.Static);
            var settings = configSystem?.GetValue(null);
            var context = new HttpContext(new HttpRequest("", "http://localhost/", ""), new HttpResponse(TextWriter.Null));
            var state = new HttpSessionStateContainer(Guid.NewGuid().ToString("N"), new SessionStateItemCollection(),
                new HttpStaticObjectsCollection(), 20, true, HttpCookieMode.UseCookies, SessionStateMode.InProc, false);
            SessionStateUtility.AddHttpSessionStateToContext(context, state);
            HttpContext.Current = context;
            if (settings != null) configSystem.SetValue(null, settings);
        }

        static WF.Form CreateForm(string setting)
        {
            string name = ConfigurationManager.AppSettings[setting];
            // The name may carry its assembly; else it is looked for in the loaded assemblies, then in the program's.
            var type = Type.GetType(name) ?? AppDomain.CurrentDomain.GetAssemblies().Select(a => a.GetType(name)).FirstOrDefault(t => t != null)
                ?? Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.exe").Select(f => Assembly.LoadFrom(f).GetType(name)).First(t => t != null);
            var form = (WF.Form)Activator.CreateInstance(type);
            // The browser window framed these forms; on the desktop they are windows of their own.
            if (form.FormBorderStyle == WF.FormBorderStyle.None && form is Form gizmox) gizmox.Frame(WF.FormBorderStyle.FixedSingle);
            form.StartPosition = WF.FormStartPosition.CenterScreen;
            return form;
        }

        // Runs after the event that changed the logon state, as the next request would.
        static void SwitchWhenIdle(object sender, EventArgs e)
        {
            WF.Application.Idle -= SwitchWhenIdle;
            var old = current;
            if (Session.IsLoggedOn)
            {
                // As on the next request: the user is the one of the forms authentication ticket, if one was issued.
                var cookie = HttpContext.Current.Response.Cookies[FormsAuthentication.FormsCookieName];
                var ticket = string.IsNullOrEmpty(cookie?.Value) ? null : FormsAuthentication.Decrypt(cookie.Value);
                if (ticket != null) HttpContext.Current.User = new GenericPrincipal(new FormsIdentity(ticket), new string[0]);
                current = CreateForm("MainForm");
                // The main form filled the browser window.
                current.StartPosition = WF.FormStartPosition.Manual;
                current.Bounds = WF.Screen.FromControl(old).WorkingArea;
            }
            else
            {
                NewSession();
                current = CreateForm("LogonForm");
            }
            current.Show();
            // In the web host the old page is gone whatever the new one does while it loads: a dialog it opens
            // disables the program's windows, and a disabled window is not closed.
            old.Enabled = true;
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
                    // At most one switch pending: it shows the form of the state it finds when it runs.
                    WF.Application.Idle -= SwitchWhenIdle;
                    if (current != null) WF.Application.Idle += SwitchWhenIdle;
                }
            }
        }

        public class ContextHandle
        {
            public NameValueCollection Arguments { get; } = new NameValueCollection();
        }
    }
}
