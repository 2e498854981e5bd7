/*
 * Carries a certificate, its chain and its policy errors to CertificateValidate handlers, which
 * answer through the writable Cancel field. The other fields are readonly and are set only by the
 * internal constructor, so only code in this assembly creates the arguments.
 */
using System;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;

namespace DRADETEC.Net
{
    /// <summary>
    /// CertificateValidateイベントの引数用クラスです。
    /// </summary>
    public class CertificateValidationArgs : EventArgs
	{
        internal CertificateValidationArgs(
            X509Certificate certificate, 
            X509Chain chain, 
            SslPolicyErrors sslPolicyErrors)
        {
            // Cancel starts as true, so that value reaches the raiser when no handler changes it.
            this.Cancel = true;
            this.Certificate = certificate;
            this.Chain = chain;
            this.SslPolicyErrors = sslPolicyErrors;
        }

        /// <summary>
        /// ユーザが証明書を受け入れるか決める場合に利用します。
        /// <para>trueが入っている場合は証明書を受け入れます。</para>
        /// <para>falseが入っている場合は証明書を拒絶します。</para>
        /// </summary>
        public bool Cancel;
        /// <summary>
        /// 証明書に関する情報を取得できます。通常は誤った証明書を渡されます。
        /// </summary>
        public readonly X509Certificate Certificate;
        /// <summary>
        /// 証明書の情報を取得できます。通常は誤った証明書に関する情報を渡されます。
        /// </summary>
        public readonly X509Chain Chain;
        /// <summary>
        /// 証明書に設定されているエラー情報を取得できます。
        /// </summary>
        public readonly SslPolicyErrors SslPolicyErrors;
	}
}
