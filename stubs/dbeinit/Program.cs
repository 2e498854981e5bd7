// Stand-in for the phone-dictionary vendor's installer (GallaNo.DBEInit.v35.exe), which premium2010's
// menu item 電話番号辞書設定 starts beside itself. It asks for the dictionary's folder and installs from it
// into Tel辞書 beside the programs, as premium2010's first-start dictionary dialog does (TakuhaiInsaller).
using System;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GallaNo.DBEInit
{
    static class Program
    {
        // premium2010 starts this program as "<folder>\GallaNo.DBEInit.v35.exe": under Mono the backslash
        // is not a separator, so the folder is taken from the file's own location.
        static readonly string Folder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Replace('\\', '/'));

        [STAThread]
        static void Main()
        {
            AppDomain.CurrentDomain.AssemblyResolve += (s, e) =>
            {
                var name = new AssemblyName(e.Name).Name;
                foreach (var ext in new[] { ".dll", ".exe" })
                    if (File.Exists(Path.Combine(Folder, name + ext))) return Assembly.LoadFrom(Path.Combine(Folder, name + ext));
                return null;
            };
            Application.EnableVisualStyles();
            Install();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        static void Install()
        {
            using (var ask = new premium.TakuhaiInsaller.Frm_message())
            {
                ask.ShowDialog();
                if (!ask.ib_rt) return;
                using (var install = new premium.TakuhaiInsaller.Frm_TelNinsyo())
                {
                    install.sourcedir = ask.is_path;
                    install.telfolder = Folder + Path.DirectorySeparatorChar;
                    install.ShowDialog();
                }
            }
        }
    }
}
