using System;
using DRADETEC.Smtp.Command;

namespace DRADETEC.Smtp {
/// <summary>
/// Carries the recipient address the server refused, besides the reply details.
/// </summary>
public class Rcpt_to_ResponseException : CommandResponseException {
		public readonly string MailAddress;
		internal Rcpt_to_ResponseException(ResponseCommand command, string mailAddress) : base(command) {
			this.MailAddress = mailAddress;
		}
	}

	/// <summary>
	///  コマンド送受信に成功しませんでした。
	/// </summary>
public class CommandResponseException : Exception {
		/// <summary>
		///  受信したメッセージが返す数値を取得します。
		/// </summary>
		public readonly int ResponseNumber;
		/// <summary>
		///  送信に失敗したコマンド文字列を取得します。
		/// </summary>
		/// <remarks>
		///  '\r\n'付き。
		/// </remarks>
		public readonly string SendMessage;
		/// <summary>
		///  受信したメッセージを取得します。
		/// </summary>
		/// <remarks>
		///  '\r\n'付き。
		/// </remarks>
		public readonly string ReceiveMessage;

		/// <summary>
		///  CommandResponseExceptionクラスの新しいインスタンスの初期化を行います。
		/// </summary>
		/// <param name="command">エラーが発生したコマンドの内容。
		/// </param>
		internal CommandResponseException(ResponseCommand command) : base(command.ErrorMessage) {
			// The send and receive texts keep their trailing CRLF.
			this.SendMessage = command.SendMessage;
			this.ReceiveMessage = command.ReceiveMessage;
			this.ResponseNumber = command.ResponseNumber;
		}
    }
}
