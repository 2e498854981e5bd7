namespace Mail.Results {
    /// <summary>
    ///  機能が有効かどうかの結果を指定します。
    /// </summary>
internal enum CapabilityState {
        /// <summary>
        /// 機能が有効。
        /// </summary>
        Available,
        /// <summary>
        /// 機能が無効。
        /// </summary>
        Unavailable,
        /// <summary>
        /// 機能が有効かどうか不明。
        /// </summary>
        Unknown
    }
}
