/*
 * Passes 8bit content through unchanged: Decode and Encode return the same array instance, and the
 * string conversions refuse to run by throwing.
 */
using System;

namespace DRADETEC.Transfer
{
	/// <summary>
	/// 8bitでのエンコードクラスです。
	/// </summary>
	internal class EightBitEncoder : TransferEncoder
    {
        #region TransferEncoder メンバ

        byte[] TransferEncoder.Decode(byte[] data)
        {
            return data;
        }

        string TransferEncoder.DecodeToString(byte[] data)
        {
            // Both string conversions throw a plain Exception for any input, including null.
            throw new Exception("8Bitでのエンコードは処理できません。");
        }

        string TransferEncoder.EncodeToString(byte[] data)
        {
            throw new Exception("8Bitでのエンコードは処理できません。");
        }

        byte[] TransferEncoder.Encode(byte[] data)
        {
            return data;
        }

        string TransferEncoder.HeaderName
        {
            get { return "8bit"; }
        }

        #endregion
    }
}
