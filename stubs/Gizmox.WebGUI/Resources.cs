// Stands in for Visual WebGUI (Gizmox.WebGUI.Common.Resources): resource handles, turned into images wherever
// WinForms wants an Image, and the handle of an uploaded file.
using System;
using System.Drawing;
using System.IO;
using System.Linq;

namespace Gizmox.WebGUI.Common.Resources
{
    public abstract class ResourceHandle
    {
        protected abstract Stream Open();

        Image image;
        /// <summary>The image the resource holds (read once).</summary>
        public Image ToImage()
        {
            if (image == null)
                using (var stream = Open())
                using (var copy = new MemoryStream())
                {
                    stream.CopyTo(copy);
                    image = Image.FromStream(new MemoryStream(copy.ToArray()));
                }
            return image;
        }

        public static implicit operator Image(ResourceHandle handle) => handle?.ToImage();
    }

    /// <summary>An image given as bytes (the name is the one it would have on the page).</summary>
    public class ImageResourceHandle : ResourceHandle
    {
        readonly byte[] data;
        public ImageResourceHandle(byte[] data, string name) { this.data = data; }
        protected override Stream Open() => new MemoryStream(data);
    }

    /// <summary>A file of the program's Resources/Icons folder.</summary>
    public class IconResourceHandle : ResourceHandle
    {
        readonly string name;
        public IconResourceHandle(string name) { this.name = name; }
        protected override Stream Open() => File.OpenRead(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources", "Icons", name));
    }

    /// <summary>A resource embedded in the assembly of a type, by its name or the end of it: "Resources.Images.a.png"
    /// is also found as "Root.Images.a.png" or "Root.a.png" (folders are or are not part of the embedded names).</summary>
    public class AssemblyResourceHandle : ResourceHandle
    {
        readonly Type type;
        readonly string name;
        public AssemblyResourceHandle(Type type, string name) { this.type = type; this.name = name; }
        protected override Stream Open()
        {
            var assembly = type.Assembly;
            var names = assembly.GetManifestResourceNames();
            for (string rest = name; ; rest = rest.Substring(rest.IndexOf('.') + 1))
            {
                var found = names.FirstOrDefault(n => n == rest || n.EndsWith("." + rest, StringComparison.OrdinalIgnoreCase));
                if (found != null) return assembly.GetManifestResourceStream(found);
                if (rest.Count(c => c == '.') < 2) throw new FileNotFoundException("Resource not found: " + name);
            }
        }
    }

    /// <summary>A file the user uploaded: its name on the user's side and its content.</summary>
    public class HttpPostedFileHandle
    {
        readonly string path;
        public HttpPostedFileHandle(string path) { this.path = path; }
        public string PostedFileName => path;
        public Stream InputStream => File.OpenRead(path);
    }
}
