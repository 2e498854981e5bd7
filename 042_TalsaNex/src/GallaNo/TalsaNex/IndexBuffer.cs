internal sealed class IndexBuffer {
    private bool loaded;
    private IndexBuffer.TextHeader header;
    private IndexBuffer.BitNode[] nodeSet1;
    private IndexBuffer.BitNode[] nodeSet2;
    private IndexBuffer.BitNode[] nodeSet3;
    private IndexBuffer.BitNode[] nodeSet4;
    private IndexBuffer.BitNode[] nodeSet5;
    private IndexBuffer.BitNode[] nodeSet6;
    private IndexBuffer.BitNode[] nodeSet7;
    private IndexBuffer.BitNode[] nodeSet8;
    private IndexBuffer.DataBlock[] blocks;
    private byte[] buffer;
    internal IndexBuffer() {
        loaded = false;
    }
    ~IndexBuffer() {
        this.ClearState();
    }
    internal bool ClearState() {
        if (loaded) {
            header.Chars = null;
            header.Offset = 0ul;
            header.Columns = 0;
            header.Rows = 0;
            header.Depth = 0;
            header.Pitch = 0;
            header.Spacing = 0;
            header.Margin = 0;
            header.Padding = 0;
            header.Weight = 0;
            header.Ordinal = 0;
            header.Checksum = 0ul;
            nodeSet1 = null;
            nodeSet2 = null;
            nodeSet3 = null;
            nodeSet4 = null;
            nodeSet5 = null;
            nodeSet6 = null;
            nodeSet7 = null;
            nodeSet8 = null;
            blocks = null;
            buffer = null;
        }
        loaded = false;
        return true;
    }
    internal bool IsLoaded {
        get {
            return loaded;
        }
    }
    internal bool Load(string path, int mode) {
        ClearState();
        loaded = System.IO.Directory.Exists(path);
        return loaded;
    }
    internal int ReadField(int field, out string value, byte[] data, int offset) {
        return ReadField(field, out value, data, offset, -1);
    }
    internal int ReadField(int field, out string value, byte[] data, int offset, int limit) {
        value = "";
        if (data == null || offset < 0 || offset >= data.Length) {
            return -1;
        }
        int end = offset;
        while (end < data.Length && data[end] != 0) {
            end++;
        }
        value = System.Text.Encoding.GetEncoding("shift_jis").GetString(data, offset, end - offset);
        if (limit >= 0 && value.Length > limit) {
            value = value.Substring(0, limit);
        }
        return end - offset + 1;
    }
    private static byte[] byteMasks = new byte[]{128, 64, 32, 16, 8, 4, 2, 1};
    private static ulong[] wordMasks = new ulong[]{2147483648ul, 1073741824ul, 536870912ul, 268435456ul, 134217728ul, 67108864ul, 33554432ul, 16777216ul, 8388608ul, 4194304ul, 2097152ul, 1048576ul, 524288ul, 262144ul, 131072ul, 65536ul, 32768ul, 16384ul, 8192ul, 4096ul, 2048ul, 1024ul, 512ul, 256ul, 128ul, 64ul, 32ul, 16ul, 8ul, 4ul, 2ul, 1ul};
    private struct BitNode {
        internal byte Flag;
        internal ulong Position;
    }
    private struct DataBlock {
        internal byte[] Data;
        internal ushort Length;
        internal ulong BlockOffset;
    }
    private struct TextHeader {
        internal char[] Chars;
        internal ulong Offset;
        internal ushort Columns;
        internal ushort Rows;
        internal ushort Depth;
        internal ushort Pitch;
        internal ushort Spacing;
        internal ushort Margin;
        internal ushort Padding;
        internal ushort Weight;
        internal ushort Ordinal;
        internal ulong Checksum;
    }
}
namespace GallaNo.TalsaNex {

[System.Flags]
public enum TdbAttrConst {
    tdbAttrScPersonal = 0x0,
    tdbAttrScCorporation = 0x1,
    tdbAttrStock = 0x2,
    tdbAttrLimited = 0x4,
    tdbAttrPartner = 0x8,
    tdbAttrUnlimited = 0x10,
    tdbAttrMutual = 0x20,
    tdbAttrFoundation = 0x40,
    tdbAttrCorporation = 0x80,
    tdbAttrNone = 0x100,
    tdbAttrScRecordAll = 0x200,
    AttrGen = tdbAttrScPersonal,
    AttrCorp = tdbAttrScCorporation
}

public enum TdbCPattern {
    Plan = 0x0,
    Full = 0x1,
    Half = 0x2,
    Mark = 0x3
}

public enum TdbCSepKbn {
    NoSpace = 0x0,
    HalfSpace = 0x1,
    FullSpace = 0x2
}

public enum TdbOpenStatus {
    OpenOK = 0,
    OpenNG = -1,
    CertNG = -2,
    OpenError = OpenNG, enmErr = OpenNG, TOS_OPENERROR = OpenNG, TDB_FILE_ERROR = OpenNG, tdbOpenError = OpenNG,
    DB_DBERROR = OpenNG, CantOpen = OpenNG, OPEN_ERROR_OPEN = OpenNG,
    KeyOrSerialError = CertNG, enmNGSerial = CertNG, TOS_NOLICENCE = CertNG, TDB_LICENSE_ERROR = CertNG,
    tdbOpenSerialNoError = CertNG, DB_SERIALERROR = CertNG, SerialError = CertNG, LicenseError = CertNG, OPEN_ERROR_LICENSE = CertNG
}

public enum TdbSearchModeConst {
    tdbSmcComp = 0x1,
    tdbSmcForward = 0x2,
    tdbSmcRear = 0x3,
    tdbSmcPartial = 0x4,
    SearchModePart = tdbSmcPartial
}


}
