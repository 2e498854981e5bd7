/*
 * Opens a telephone-number directory and answers lookups from it. Open checks an activation serial
 * and key taken from a key file or the registry, then OpenFolders creates two record readers for a
 * base set and two for an optional diff set, plus a city-code index for each. FindTelNo2 searches
 * a number and records which set answered, and GetInfo2 reads the hits by index from that same
 * choice, so FindTelNo2 must run first. The prefecture and city queries use only the base city
 * index. Close releases whatever was loaded.
 */
using System;

namespace GallaNo.TalsaNex
{
    public sealed class TelDB
    {
        /// <summary>
        /// Slot 0 of each array holds the base data from the dictionary folder and slot 1 holds the
        /// diff data. The readers are created only by OpenFolders, and isOpen guards every method
        /// that uses them.
        /// </summary>
        private ArchiveReader[] primaryReaders;
        private ArchiveReader[] secondaryReaders;
        private DictionaryIndex[] cityIndexes;
        private bool isOpen;

        public TelDB()
        {
            primaryReaders = new ArchiveReader[2];
            secondaryReaders = new ArchiveReader[2];
            cityIndexes = new DictionaryIndex[2];
            cityIndexes[0] = new DictionaryIndex();
            cityIndexes[1] = new DictionaryIndex();
        }

        public static string DicFolder
        {
            get { return RegistrySettings.ReadPrimarySetting(); }
            set { RegistrySettings.WritePrimarySetting(value); }
        }

        public static string DiffFolder
        {
            get { return RegistrySettings.ReadSecondarySetting(); }
            set { RegistrySettings.WriteSecondarySetting(value); }
        }

        /// <summary>
        /// The serial and key are stored as one registry pair. Each setter passes only its own
        /// value and null for the other.
        /// </summary>
        public static string SerialNo
        {
            get
            {
                string serial, key;
                ActivationChecker.TryReadRegistryPair(out serial, out key);
                return serial;
            }
            set { ActivationChecker.TryWriteRegistryPair(value, null); }
        }

        public static string LicenceKey
        {
            get
            {
                string serial, key;
                ActivationChecker.TryReadRegistryPair(out serial, out key);
                return key;
            }
            set { ActivationChecker.TryWriteRegistryPair(null, value); }
        }

        /// <summary>
        /// Reports the version of the running .NET runtime, not a version of this directory data.
        /// </summary>
        public static string Version
        {
            get { return Environment.Version.ToString(); }
        }

        public static int CPattern
        {
            get { return RegistrySettings.ReadPrimaryCount(); }
            set { RegistrySettings.WritePrimaryCount(value); }
        }

        public static int CSepKbn
        {
            get { return RegistrySettings.ReadSecondaryCount(); }
            set { RegistrySettings.WriteSecondaryCount(value); }
        }

        public TdbOpenStatus Open()
        {
            // certified means the serial and key verified against the current directory. mode
            // switches to Custom only when the registry holds an empty serial and an empty key.
            bool certified = false;
            FolderMode mode = FolderMode.Default;
            string folder = Environment.CurrentDirectory;
            string serial, key;

            // A key file in the current directory takes priority. The registry pair is consulted
            // only when no key file can be read there.
            if (ActivationChecker.ReadEncodedKeyFile(folder, out serial, out key))
            {
                if (ActivationChecker.VerifyKeyFile(serial, key, folder))
                    certified = true;
            }
            else if (ActivationChecker.TryReadRegistryPair(out serial, out key))
            {
                if (ActivationChecker.VerifyKeyFile(serial, key, folder))
                    certified = true;
                else if (serial == "" && key == "")
                    mode = FolderMode.Custom;
            }

            // Once certified, the current directory serves as both dictionary and diff folder, and
            // the open result is returned as it is, even on failure.
            if (certified)
                return OpenFolders(folder, folder, mode);

            // The Custom attempt on the current directory may fail. It then falls through to the
            // configured folders instead of giving up.
            if (mode == FolderMode.Custom && OpenFolders(folder, folder, mode) == TdbOpenStatus.OpenOK)
                return TdbOpenStatus.OpenOK;

            // Second pass: the same certification steps, run against the folders stored in the
            // registry. An empty DiffFolder falls back to DicFolder, so both sets come from one
            // place.
            mode = FolderMode.Default;
            string dicFolder = DicFolder;
            string diffFolder = DiffFolder;
            if (diffFolder.Length == 0)
                diffFolder = dicFolder;

            if (ActivationChecker.ReadEncodedKeyFile(dicFolder, out serial, out key))
            {
                if (!ActivationChecker.VerifyKeyFile(serial, key, dicFolder))
                    return TdbOpenStatus.CertNG;
            }
            else
            {
                // With no key file, an unreadable registry pair or a serial and key that fail to
                // verify give CertNG. The one exception is a pair where both are empty strings,
                // which opens in Custom mode instead.
                if (!ActivationChecker.TryReadRegistryPair(out serial, out key))
                    return TdbOpenStatus.CertNG;
                if (!ActivationChecker.VerifyKeyFile(serial, key, dicFolder))
                {
                    if (serial != "" || key != "")
                        return TdbOpenStatus.CertNG;
                    mode = FolderMode.Custom;
                }
            }
            return OpenFolders(dicFolder, diffFolder, mode);
        }

        private TdbOpenStatus OpenFolders(string dicFolder, string diffFolder, FolderMode mode)
        {
            // A second Open while already open returns OpenOK without reopening, even if different
            // folders are given. Call Close first to switch folders.
            if (isOpen)
                return TdbOpenStatus.OpenOK;

            // Default uses ArchiveReader for all four slots. Custom uses ConstantParser for the
            // primary slots and NameParser for the secondary ones, both stored as ArchiveReader.
            switch (mode)
            {
                case FolderMode.Default:
                    primaryReaders[0] = new ArchiveReader();
                    primaryReaders[1] = new ArchiveReader();
                    secondaryReaders[0] = new ArchiveReader();
                    secondaryReaders[1] = new ArchiveReader();
                    break;
                case FolderMode.Custom:
                    primaryReaders[0] = new ConstantParser();
                    primaryReaders[1] = new ConstantParser();
                    secondaryReaders[0] = new NameParser();
                    secondaryReaders[1] = new NameParser();
                    break;
            }

            // The base readers open with ids 0 and 1 and the base city index from dicFolder. On
            // each failure the pieces already opened are closed before OpenNG is returned.
            if (primaryReaders[0].Open(dicFolder, 0) == ArchiveReader.OpenResult.Failure)
                return TdbOpenStatus.OpenNG;

            if (secondaryReaders[0].Open(dicFolder, 1) == ArchiveReader.OpenResult.Failure)
            {
                primaryReaders[0].Close();
                return TdbOpenStatus.OpenNG;
            }

            if (!cityIndexes[0].LoadIndex(dicFolder))
            {
                primaryReaders[0].Close();
                secondaryReaders[0].Close();
                return TdbOpenStatus.OpenNG;
            }

            // The diff set is optional. If its city index does not load, its readers stay unopened
            // and the open still succeeds. The results of opening the diff readers are not
            // checked.
            cityIndexes[1].Text = "CityCode2.dat";
            if (cityIndexes[1].LoadIndex(diffFolder))
            {
                primaryReaders[1].Open(diffFolder, 2);
                secondaryReaders[1].Open(diffFolder, 3);
            }

            isOpen = true;
            return TdbOpenStatus.OpenOK;
        }

        public int FindTelNo2(string TelNo)
        {
            int primary = 0;
            int secondary = 0;

            if (!isOpen)
                return 0;

            // For each of the two reader kinds, the diff reader is used when it is loaded and its
            // search gave a Count or Capacity above zero. Only otherwise is the base reader
            // searched, so diff hits replace base hits rather than adding to them.
            if (primaryReaders[1].IsLoaded())
            {
                primaryReaders[1].FindIndex(TelNo);
                if (primaryReaders[1].Count() > 0 || primaryReaders[1].Capacity() > 0)
                    primary = 1;
            }
            if (primary == 0)
                primaryReaders[0].FindIndex(TelNo);

            if (secondaryReaders[1].IsLoaded())
            {
                secondaryReaders[1].FindIndex(TelNo);
                if (secondaryReaders[1].Count() > 0 || secondaryReaders[1].Capacity() > 0)
                    secondary = 1;
            }
            if (secondary == 0)
                secondaryReaders[0].FindIndex(TelNo);

            // The total counts primary hits plus secondary hits from the chosen readers. For
            // example, 2 diff primary hits plus 3 base secondary hits (no diff secondary set)
            // gives 5.
            return primaryReaders[primary].Count() + secondaryReaders[secondary].Count();
        }

        public int GetInfo2(int nIndex, out string KoHoKbn, out string TelNo, out string Name1, out string Name2, out string ZipNo, out string Ken, out string City1, out string City2, out string Twn, out string TwnExt, out string JisCode)
        {
            if (isOpen)
            {
                int primary = 0;
                int secondary = 0;
                int source;

                // The readers are chosen again with the same Count/Capacity test, which relies on
                // the state the last FindTelNo2 left in the diff readers.
                if (primaryReaders[1].Count() > 0 || primaryReaders[1].Capacity() > 0)
                    primary = 1;
                if (secondaryReaders[1].Count() > 0 || secondaryReaders[1].Capacity() > 0)
                    secondary = 1;

                int total = primaryReaders[primary].Count() + secondaryReaders[secondary].Count();
                if (nIndex >= 0 && nIndex < total)
                {
                    // Primary hits come first in the index range and report KoHoKbn "0". Secondary
                    // hits follow and report "1". With 2 primary and 3 secondary hits, nIndex 3
                    // reads secondary record 1.
                    if (nIndex < primaryReaders[primary].Count())
                    {
                        primaryReaders[primary].GetRecordFields(nIndex, out TelNo, out Name1, out Name2, out ZipNo, out Twn, out TwnExt, out JisCode);
                        KoHoKbn = "0";
                        source = primary;
                    }
                    else
                    {
                        secondaryReaders[secondary].GetRecordFields(nIndex - primaryReaders[primary].Count(), out TelNo, out Name1, out Name2, out ZipNo, out Twn, out TwnExt, out JisCode);
                        KoHoKbn = "1";
                        source = secondary;
                    }

                    if (JisCode != "")
                    {
                        // The city names come from the city index of the same set as the record,
                        // so diff records use the diff city index. int.Parse throws if JisCode is
                        // not a plain integer.
                        cityIndexes[source].TryFindPair(int.Parse(JisCode), out Ken, out City1, out City2);
                    }
                    else
                    {
                        Ken = "";
                        City1 = "";
                        City2 = "";
                    }
                    return 1;
                }
            }

            // Reached when the directory is closed or nIndex is outside 0..total-1. Every output
            // is then an empty string and the return is 0.
            KoHoKbn = "";
            TelNo = "";
            Name1 = "";
            Name2 = "";
            ZipNo = "";
            Ken = "";
            City1 = "";
            City2 = "";
            Twn = "";
            TwnExt = "";
            JisCode = "";
            return 0;
        }

        public void Close()
        {
            if (!isOpen)
                return;

            // Each slot's city index and readers are released only if loaded, which allows for a
            // diff set that never loaded.
            for (int i = 0; i <= 1; i++)
            {
                if (cityIndexes[i].IsLoaded)
                    cityIndexes[i].Reset();
                if (primaryReaders[i].IsLoaded())
                    primaryReaders[i].Close();
                if (secondaryReaders[i].IsLoaded())
                    secondaryReaders[i].Close();
            }
            isOpen = false;
        }

        public int FindKen()
        {
            // Always 47. GetInfoKen accepts exactly the indexes 0..46 that go with this count.
            return 47;
        }

        public int GetInfoKen(int nIndex, out string KenCode, out string Ken)
        {
            if (nIndex < 0 || nIndex > 46)
            {
                KenCode = "";
                Ken = "";
                return 0;
            }

            // Codes start at 1 and use two digits: nIndex 0 gives "01" and nIndex 46 gives "47".
            // The name comes from the base city index, and the return is 1 for any in-range index
            // whatever that lookup finds.
            int code = nIndex + 1;
            KenCode = code.ToString("d2");
            string unused;
            cityIndexes[0].TryGetPair(nIndex + 1, out Ken, out unused);
            return 1;
        }

        public int FindCity(int KenCode)
        {
            // Returns -1 when the base city index is not loaded, as distinct from whatever IndexOf
            // returns.
            if (!cityIndexes[0].IsLoaded)
                return -1;
            return cityIndexes[0].IndexOf(KenCode);
        }

        public int GetInfoCity(int nIndex, int KenCode, out string CityCode, out string CityName)
        {
            // Reads from the base city index only, so cities that appear only in the diff set are
            // not listed.
            return cityIndexes[0].TryFindEntry(nIndex, KenCode, out CityCode, out CityName);
        }

        private enum FolderMode
        {
            Default = 0,
            Custom = 1,
        }
    }
}
