/*
 * Stores recipient address strings in a CollectionBase list, checking each against a whole-string
 * regular expression unless verification is turned off from inside the assembly. Invalid input
 * raises StringIsNotMailAddressException and is not stored.
 */
using System;
using System.Collections;
using System.Text.RegularExpressions;

namespace DRADETEC.Writer
{
	/// <summary>
	/// Message.To等、メールの宛先指定に使われる宛先クラス
	/// </summary>
	public class MailAddressCollection :CollectionBase
	{
        private bool verifyAddress;
		/// <summary>
		/// MailAddressコレクションを生成します
		/// </summary>
		public MailAddressCollection()
		{
            // Verification is on by default.
            verifyAddress = true;
		}

        /// <summary>
        /// 指定された文字列がメールアドレスらしい書式かどうか判定する。
        /// </summary>
        /// <param name="Address">メールアドレスらしいか判定したい文字列</param>
        /// <returns>
        /// <para>true :メールアドレスらしい書式なら</para>
        /// <para>false:メールアドレスらしくない書式なら</para>
        /// </returns>
        public static bool IsAddressPattern(string Address)
        {
            // The pattern is anchored with ^ and $, so the whole string must match, not just a
            // part of it. A null Address makes IsMatch throw.
            return addressPattern.IsMatch(Address);
        }
        /// <summary>
        /// メールアドレスとして認識チェックを行うかどうかを設定します。
        /// <para>true :認識できないメールアドレスを受け取ると、StringIsNotMailAddressExceptionを発生させる。</para>
        /// <para>false:認識できないメールアドレスを受け取ると、問答無用で内部リストに追加する。</para>
        /// </summary>
        internal bool VerificationMailAddress
        {
            get { return this.verifyAddress; }
            set { this.verifyAddress = value; }
        }

        /// <summary>
        /// メールアドレスを指定する。
        /// </summary>
        /// <param name="Address">指定するメールアドレス</param>
        /// <exception cref="DRADETEC.Writer.StringIsNotMailAddressException">
        /// 認識できないメールアドレスを渡されて、かつVerificationMailAddressプロパティによって認識可能なメールアドレスしか受け付けない設定がなされている。
        /// </exception>
        public void Add(string Address)
        {
            if (this.verifyAddress && !MailAddressCollection.IsAddressPattern(Address))
            {
                throw new StringIsNotMailAddressException("設定した文字列[" + Address + "]はメールアドレスとして認識できません。");
            }
            this.List.Add(Address);
        }

        /// <summary>
        /// 複数指定可能
        /// </summary>
        /// <param name="AddressList"></param>
        public void AddRange(params string[] AddressList)
        {
            foreach (string str in AddressList)
            {
                // Addresses are checked one at a time, so those before a failing entry stay added.
                if (this.verifyAddress && !MailAddressCollection.IsAddressPattern(str))
                {
                    throw new StringIsNotMailAddressException("設定した文字列[" + str + "]はメールアドレスとして認識できません。");
                }
                this.List.Add(str);
            }
        }

        /// <summary>
        /// 指定したアドレスを削除します。
        /// </summary>
        /// <param name="Address">削除したいアドレス</param>
        public void Remove(string Address)
        {
            // Walking from the end lets RemoveAt run without skipping entries, so every copy is
            // removed. For example, [a, b, a] minus a leaves [b] after checks at indexes 2, 1 and
            // 0. Equality is ordinal and case-sensitive.
            for (int i = this.List.Count -1; 0 <= i; i--)
            {
                if (((string) this.List[i]).Equals(Address))
                {
                    this.List.RemoveAt(i);
                }
            }
        }

        /// <summary>
        /// Built once when the type initializes and shared by all instances.
        /// </summary>
        private static Regex addressPattern = new Regex("^" + Regulation.Address + "$", RegexOptions.Compiled);
        

	}
}
