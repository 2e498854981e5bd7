/*
 * Wraps a stream as a reading source. The constructor keeps the stream as given and sets Enabled,
 * leaving buffer null and ended false.
 */
using System.IO;

namespace DRADETEC.Reader
{
	internal partial class StreamSource
	{
        private Stream stream;
        private byte[] buffer;
        private bool ended;
        // -------------------------
        //   コンストラクタ
        // -------------------------
        public StreamSource(System.IO.Stream stream)
        {
            this.stream = stream;
            this.Enabled = true;
        }
    }
}
