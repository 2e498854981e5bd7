using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using Microsoft.Win32;

namespace GallaNo.DBEZip
{
    public enum TdbOpenStatus
    {
        OpenOK = 0,
        OpenNG = -1,
        CertNG = -2,
        OpenError = OpenNG, stNoDIC = OpenNG, Obs_FileOpenError = OpenNG, OPEN_ERROR_OPEN = OpenNG, ZDB_FILE_ERROR = OpenNG, TDB_DICNOTOPEN = OpenNG,
        KeyOrSerialError = CertNG, stNoDB = CertNG, Obs_FileNotFoundError = CertNG, OPEN_ERROR_LICENSE = CertNG, ZDB_LICENSE_ERROR = CertNG, TDB_NOLICENCE = CertNG
    }

    // Postal-code and exchange-code dictionary: one tab-separated row per town (or building) in DicFolder\zipdb.txt.
    public sealed class ZipDB
    {
        private const string FileName = "zipdb.txt";
        private const string RegistryKeyName = @"Software\GallaNo\DBEZip";

        private const int ColTel = 0, ColKenCode = 1, ColKen = 2, ColKenKana = 3, ColCityCode = 4, ColCity = 5, ColCityKana = 6,
            ColZip = 7, ColTown = 8, ColTownKana = 9, ColArea = 10, ColCount = 11;

        private List<string[]> rows;
        private List<string[]> found = new List<string[]>();

        public static string DicFolder
        {
            get
            {
                try
                {
                    using (RegistryKey key = Registry.CurrentUser.OpenSubKey(RegistryKeyName, false))
                        return key == null ? "" : (string)key.GetValue("DicFolder", "");
                }
                catch
                {
                    return "";
                }
            }
            set
            {
                try
                {
                    using (RegistryKey key = Registry.CurrentUser.CreateSubKey(RegistryKeyName))
                        key.SetValue("DicFolder", value);
                }
                catch
                {
                }
            }
        }

        public TdbOpenStatus Open()
        {
            if (rows != null)
                return TdbOpenStatus.OpenOK;
            string path = Path.Combine(DicFolder.Replace('\\', Path.DirectorySeparatorChar), FileName);
            if (!File.Exists(path))
                return TdbOpenStatus.CertNG;
            try
            {
                List<string[]> read = new List<string[]>();
                foreach (string line in File.ReadAllLines(path, Encoding.UTF8))
                {
                    string[] cols = line.Split('\t');
                    if (cols.Length < ColCount || line.StartsWith("#"))
                        continue;
                    read.Add(cols);
                }
                rows = read;
                return TdbOpenStatus.OpenOK;
            }
            catch (IOException)
            {
                return TdbOpenStatus.OpenNG;
            }
        }

        public void Close()
        {
            rows = null;
            found.Clear();
        }

        public int FindKen(string TelNo, bool flag, bool bTelMatch)
        {
            return Find(TelNo, bTelMatch, r => true, ColKenCode);
        }

        public int FindCity(string TelNo, bool flag, string KenCode, bool bTelMatch)
        {
            return Find(TelNo, bTelMatch, r => SameCode(r[ColKenCode], KenCode), ColCityCode);
        }

        public int FindTown(string TelNo, bool flag, string CityCode, bool bTelMatch)
        {
            return Find(TelNo, bTelMatch, r => SameCode(r[ColCityCode], CityCode) && r[ColArea] == "", -1);
        }

        public int FindArea(string TelNo, bool flag, string TownName, int CityCode, bool bTelMatch)
        {
            return Find(TelNo, bTelMatch, r => SameCode(r[ColCityCode], CityCode.ToString()) && r[ColTown] == TownName && r[ColArea] != "", -1);
        }

        public int KenGetInfo(int nIndex, out string KenCode, out string Ken, out string KenKana)
        {
            string[] r = Row(nIndex);
            KenCode = r[ColKenCode];
            Ken = r[ColKen];
            KenKana = r[ColKenKana];
            return r[ColKenCode] == "" ? 0 : 1;
        }

        public int CityGetInfo(int nIndex, out string CityCode, out string City, out string CityKana)
        {
            string[] r = Row(nIndex);
            CityCode = r[ColCityCode];
            City = r[ColCity];
            CityKana = r[ColCityKana];
            return r[ColCityCode] == "" ? 0 : 1;
        }

        public int TownGetInfo(int nIndex, out string ZipCode, out string Town, out string TownKana, out string City, out string Ken)
        {
            string[] r = Row(nIndex);
            ZipCode = r[ColZip];
            Town = r[ColTown];
            TownKana = r[ColTownKana];
            City = r[ColCity];
            Ken = r[ColKen];
            return r[ColTown] == "" ? 0 : 1;
        }

        public int AreaGetInfo(int nIndex, out string ZipCode, out string Area, out string Town)
        {
            string[] r = Row(nIndex);
            ZipCode = r[ColZip];
            Area = r[ColArea];
            Town = r[ColTown];
            return r[ColArea] == "" ? 0 : 1;
        }

        private int Find(string telNo, bool telMatch, Predicate<string[]> match, int distinctCol)
        {
            found.Clear();
            if (rows == null)
                return 0;
            string digits = "";
            foreach (char c in telNo ?? "")
                if (c >= '0' && c <= '9')
                    digits += c;
            HashSet<string> seen = new HashSet<string>();
            foreach (string[] r in rows)
            {
                if (telMatch && (r[ColTel] == "" || !digits.StartsWith(r[ColTel])))
                    continue;
                if (!match(r))
                    continue;
                if (distinctCol >= 0 && !seen.Add(r[distinctCol]))
                    continue;
                found.Add(r);
            }
            return found.Count;
        }

        private string[] Row(int index)
        {
            if (index >= 0 && index < found.Count)
                return found[index];
            string[] empty = new string[ColCount];
            for (int i = 0; i < ColCount; i++)
                empty[i] = "";
            return empty;
        }

        private static bool SameCode(string a, string b)
        {
            int x, y;
            return int.TryParse(a, out x) && int.TryParse(b, out y) && x == y;
        }
    }
}
