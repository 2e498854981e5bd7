namespace Mail.Reader.Header {
/// <summary>
/// Immutable piece of a header value; order decides its place when pieces are merged.
/// </summary>
internal class HeaderPart {
		/// <summary>
		///  並び順を取得します。
		/// </summary>
		public readonly int order;
		/// <summary>
		///  エンコードされた文字列かを取得します。
		/// </summary>
		public readonly bool isEncoded;
		/// <summary>
		///  解析後の値を取得します。
		/// </summary>
		public readonly string value;
		/// <summary>
		///  新しいインスタンスの初期化を行います。
		/// </summary>
		/// <param name="order">並び順。</param>
		/// <param name="isEncoded">エンコードされた文字列かどうか。</param>
		/// <param name="value">解析後の値。</param>
		public HeaderPart(int order, bool isEncoded, string value) {
			this.order = order;
			this.isEncoded = isEncoded;
			this.value = value;
		}
    }
}
