// Stands in for the Visual WebGUI file download: a file "sent to the browser" is written under the downloads
// folder of the settings (appSettings DownloadsFolder, beside the program) and the user is told its path.
using System;
using System.Configuration;
using System.Drawing;
using System.IO;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    public static class Download
    {
        /// <summary>Writes the file under the downloads folder, tells the user where, and returns its full path.</summary>
        public static string Save(byte[] data, string fileName)
        {
            string folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings["DownloadsFolder"] ?? "downloads");
            Directory.CreateDirectory(folder);
            string path = Path.Combine(folder, Path.GetFileName(fileName));
            File.WriteAllBytes(path, data);
            Tell("Ficheiro", "O ficheiro foi guardado em:\n" + path);
            return path;
        }

        /// <summary>A notice that does not block the program (as a message of the web page).</summary>
        internal static void Tell(string title, string text)
        {
            var form = new WF.Form { Text = title, Size = new Size(460, 150), StartPosition = WF.FormStartPosition.CenterScreen, TopMost = true };
            var label = new WF.Label { Text = text, Dock = WF.DockStyle.Fill, Padding = new WF.Padding(10) };
            var ok = new WF.Button { Text = "OK", Dock = WF.DockStyle.Bottom };
            ok.Click += (s, e) => form.Close();
            form.Controls.Add(label);
            form.Controls.Add(ok);
            form.Show();
        }
    }

    /// <summary>Sends a file (a stream, bytes or a file on disk) to the user under Filename.</summary>
    public class FileDownloadGateway
    {
        public string Filename { get; set; }
        /// <summary>The type the browser would be told; a file on disk needs none.</summary>
        public void SetContentType(object contentType) { }

        public void StartFileDownload(Control owner, Stream data)
        {
            using (var copy = new MemoryStream())
            {
                data.CopyTo(copy);
                StartFileDownload(owner, copy.ToArray());
            }
        }

        public void StartFileDownload(Control owner, byte[] data) => Download.Save(data, Filename);
        public void StartFileDownload(Control owner, string path) => Download.Save(File.ReadAllBytes(path), Filename ?? path);
    }

    public class NewFileDownloadGateway : FileDownloadGateway { }
}
