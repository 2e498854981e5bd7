// Stand-in for the phone-dictionary vendor's installer (GallaNo.DBEInit.v35.exe), which premium2010's
// menu item 電話番号辞書設定 starts beside itself. It asks for the dictionary's folder and installs from it
// into Tel辞書 beside the programs, as premium2010's first-start dictionary dialog does (TakuhaiInsaller).
using System;
using System.Windows.Forms;

namespace GallaNo.DBEInit
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            using (var ask = new premium.TakuhaiInsaller.Frm_message())
            {
                ask.ShowDialog();
                if (!ask.ib_rt) return;
                using (var install = new premium.TakuhaiInsaller.Frm_TelNinsyo())
                {
                    install.sourcedir = ask.is_path;
                    install.telfolder = AppDomain.CurrentDomain.BaseDirectory;
                    install.ShowDialog();
                }
            }
        }
    }
}
