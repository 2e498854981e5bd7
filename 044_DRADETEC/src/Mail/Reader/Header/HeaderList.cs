namespace Mail.Reader.Header {
    /// <summary>
    /// Items are kept in an untyped ArrayList.
    /// </summary>
    internal class HeaderList {
		/// <summary>
		///  ヘッダのデータを保持するリスト。
		/// </summary>
        private System.Collections.ArrayList items;
		/// <summary>
		///  新しいインスタンスを初期化します。
		/// </summary>
		public HeaderList() {
			this.items = new System.Collections.ArrayList();
		}
    }
}
