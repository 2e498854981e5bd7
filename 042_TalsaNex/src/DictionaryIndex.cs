internal sealed class DictionaryIndex {
    private static readonly DictionaryIndex.NamePair[] Regions;
    private bool loaded;
    private System.Text.StringBuilder fileName;
    private ulong entryCount;
    private uint[] codes;
    private string[] names;
    private string[] subNames;
    internal DictionaryIndex() {
        int seed = 4;
        fileName = new System.Text.StringBuilder(Module.DecodeString("Τ̉̉̉̉̉̉̉", seed));
    }
    internal bool TryGetPair(int index, out string value, out string key) {
        if (index >= 0 && index <= 47) {
            value = Regions[index].Value;
            key = Regions[index].Key;
            return true;
        }
        value = "";
        key = "";
        return false;
    }
    internal bool LoadIndex(string directory) {
        int seed = 5;
        if (this.IsLoaded) {
            return true;
        }
        string path = string.Concat((object)directory, (object)Module.DecodeString("", seed), (object)fileName);
        if (!System.IO.File.Exists(path)) {
            return false;
        }
        DictionaryIndex.FileHeader header = default;
        ulong[] nameOffsets;
        ulong[] subNameOffsets;
        byte[] data;
        using (System.IO.FileStream stream = new System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read))
        using (System.IO.BinaryReader reader = new System.IO.BinaryReader((System.IO.Stream)stream)) {
            header.Signature = reader.ReadUInt32();
            header.EntryCount = reader.ReadUInt32();
            header.DataLength = reader.ReadUInt32();
            if (header.Signature != 219008ul) {
                return false;
            }
            codes = new uint[header.EntryCount];
            nameOffsets = new ulong[header.EntryCount];
            subNameOffsets = new ulong[header.EntryCount];
            names = new string[header.EntryCount];
            subNames = new string[header.EntryCount];
            for (ulong i = 0ul; i < header.EntryCount; i++) {
                codes[i] = reader.ReadUInt16();
            }
            for (ulong i = 0ul; i < header.EntryCount; i++) {
                nameOffsets[i] = reader.ReadUInt32();
            }
            for (ulong i = 0ul; i < header.EntryCount; i++) {
                subNameOffsets[i] = reader.ReadUInt32();
            }
            data = reader.ReadBytes((int)header.DataLength);
        }
        entryCount = header.EntryCount;
        for (ulong i = 0ul; i < entryCount; i++) {
            int nameLength = 0;
            ulong position = nameOffsets[i];
            while (data[position] != 0 && data.Length - 1L != (long)position) {
                nameLength++;
                position++;
            }
            names[i] = System.Text.Encoding.GetEncoding(Module.DecodeString("̉̉̊̈̊̈̌", seed)).GetString(data, (int)nameOffsets[i], nameLength);
            int subNameLength = 0;
            position = subNameOffsets[i];
            while (data[position] != 0 && data.Length - 1L != (long)position) {
                subNameLength++;
                position++;
            }
            subNames[i] = System.Text.Encoding.GetEncoding(Module.DecodeString("̉̉̊̈̊̈̌", seed)).GetString(data, (int)subNameOffsets[i], subNameLength);
        }
        loaded = true;
        return true;
    }
    internal bool TryFindPair(int code, out string regionName, out string name, out string subName) {
        int region = code / 1000;
        if (region <= 0 || region > 47 || entryCount <= 0ul || !this.IsLoaded) {
            regionName = "";
            name = "";
            subName = "";
            return false;
        }
        regionName = Regions[region].Value;
        ulong low = 0ul;
        ulong high = entryCount;
        ulong middle = (high + low) / 2ul;
        while (middle != low) {
            if (codes[middle] < code) {
                low = middle;
            } else if (codes[middle] > code) {
                high = middle;
            } else {
                break;
            }
            middle = (high + low) / 2ul;
        }
        if (codes[middle] == code) {
            name = names[middle];
            subName = subNames[middle];
            return true;
        }
        name = "";
        subName = "";
        return false;
    }
    internal int IndexOf(int region) {
        int count = 0;
        if (!this.IsLoaded) {
            return -1;
        }
        if (entryCount == 0ul || region <= 0 || region > 47) {
            return 0;
        }
        int low = 0;
        int high = (int)entryCount;
        int middle = (high + low) / 2;
        if (codes[0] / 1000u == region) {
            middle = -1;
            low = -1;
        }
        while (middle != low) {
            if (codes[middle] / 1000u >= region) {
                high = middle;
            } else {
                low = middle;
            }
            middle = (high + low) / 2;
        }
        for (middle++; middle < codes.Length && codes[middle] / 1000u == region; middle++) {
            count++;
        }
        return count;
    }
    internal int TryFindEntry(int offset, int region, out string localCode, out string name) {
        int seed = 19;
        localCode = "";
        name = "";
        if (!this.IsLoaded || entryCount == 0ul || region <= 0 || region > 47) {
            return 0;
        }
        int low = 0;
        int high = (int)entryCount;
        int middle = (high + low) / 2;
        if (codes[0] / 1000u == region) {
            middle = -1;
            low = -1;
        }
        while (middle != low) {
            if (codes[middle] / 1000u >= region) {
                high = middle;
            } else {
                low = middle;
            }
            middle = (high + low) / 2;
        }
        middle++;
        if (codes.Length <= middle + offset) {
            return 0;
        }
        if (codes[middle + offset] / 1000u != region) {
            return 0;
        }
        long number = codes[middle + offset] - region * 1000;
        localCode = number.ToString(Module.DecodeString("ΝΝ", seed));
        name = names[middle + offset] + subNames[middle + offset];
        return 1;
    }
    internal void Reset() {
        entryCount = 0ul;
        codes = null;
        names = null;
        subNames = null;
        loaded = false;
    }
    internal bool IsLoaded {
        get {
            return loaded;
        }
    }
    internal string Text {
        set {
            fileName.Remove(0, fileName.Length);
            fileName.Append(value);
        }
    }
    static DictionaryIndex() {
        int seed = 17;
        Regions = new DictionaryIndex.NamePair[]{new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉", seed), Module.DecodeString("̒", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉", seed), Module.DecodeString("̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̌", seed), Module.DecodeString("̒̉̌", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̎", seed), Module.DecodeString("̒̉̎", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̐", seed), Module.DecodeString("̒̉̐", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̑", seed), Module.DecodeString("̒̉̑", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̒", seed), Module.DecodeString("̒̉̒", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̓", seed), Module.DecodeString("̒̉̓", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̔", seed), Module.DecodeString("̒̉̔", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̕", seed), Module.DecodeString("̒̉̕", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̖̉̉̉̉̉̉", seed), Module.DecodeString("̖̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̗̉̉̉̉̉̉", seed), Module.DecodeString("̗̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̘̉̉̉̉̉̉", seed), Module.DecodeString("̘̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̙̉̉̉̉̉̉", seed), Module.DecodeString("̙̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̉̉̉̉̉̉̚", seed), Module.DecodeString("̒̉̚", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̛̉̉̉̉̉̉", seed), Module.DecodeString("̛̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̜̉̉̉̉̉̉", seed), Module.DecodeString("̜̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̝̉̉̉̉̉̉", seed), Module.DecodeString("̝̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̞̉̉̉̉̉̉", seed), Module.DecodeString("̞̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̟̉̉̉̉̉̉", seed), Module.DecodeString("̟̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̠̉̉̉̉̉̉", seed), Module.DecodeString("̠̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̡̉̉̉̉̉̉", seed), Module.DecodeString("̡̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̢̉̉̉̉̉̉", seed), Module.DecodeString("̢̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̣̉̉̉̉̉̉", seed), Module.DecodeString("̣̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̤̉̉̉̉̉̉", seed), Module.DecodeString("̤̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̥̉̉̉̉̉̉", seed), Module.DecodeString("̥̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̦̉̉̉̉̉̉", seed), Module.DecodeString("̦̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̧̉̉̉̉̉̉", seed), Module.DecodeString("̧̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̨̉̉̉̉̉̉", seed), Module.DecodeString("̨̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̩̉̉̉̉̉̉", seed), Module.DecodeString("̩̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̪̉̉̉̉̉̉", seed), Module.DecodeString("̪̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̫̉̉̉̉̉̉", seed), Module.DecodeString("̫̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̬̉̉̉̉̉̉", seed), Module.DecodeString("̬̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̭̉̉̉̉̉̉", seed), Module.DecodeString("̭̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̮̉̉̉̉̉̉", seed), Module.DecodeString("̮̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̯̉̉̉̉̉̉", seed), Module.DecodeString("̯̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̰̉̉̉̉̉̉", seed), Module.DecodeString("̰̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̱̉̉̉̉̉̉", seed), Module.DecodeString("̱̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("Μ̲̉̉̉̉̉̉", seed), Module.DecodeString("̲̒̉", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed)), new DictionaryIndex.NamePair(Module.DecodeString("", seed), Module.DecodeString("", seed))};
    }
    private struct NamePair {
        internal string Key;
        internal string Value;
        internal NamePair(string key, string value) {
            this.Key = key;
            Value = value;
        }
    }
    private struct FileHeader {
        internal const int HeaderSize = 12;
        internal ulong Signature;
        internal ulong EntryCount;
        internal ulong DataLength;
    }
}
