namespace DRADETEC.Reader
{
	internal partial class StreamSource
	{
        public bool Enabled { get; set; }
    }
}
