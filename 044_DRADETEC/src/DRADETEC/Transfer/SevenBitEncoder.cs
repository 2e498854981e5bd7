/*
 * Passes 7bit content through unchanged: Decode and Encode return the same array instance, and
 * both string conversions decode the bytes as ASCII.
 */
using System.Text;

namespace DRADETEC.Transfer
{
	/// <summary>
	/// 7bitでのエンコードクラスです。
	/// </summary>
	internal class SevenBitEncoder : TransferEncoder
	{
		#region TransferEncoder メンバ

        byte[] TransferEncoder.Decode(byte[] data)
        {
            return data;
        }

        string TransferEncoder.DecodeToString(byte[] data)
        {
        	// Encoding.ASCII turns bytes above 0x7F into '?', so text survives only when every
        	// byte is 7-bit.
        	return System.Text.Encoding.ASCII.GetString(data);
        }

        string TransferEncoder.EncodeToString(byte[] data)
        {
            return System.Text.Encoding.ASCII.GetString(data);
        }

        byte[] TransferEncoder.Encode(byte[] data)
        {
            return data;
        }

        string TransferEncoder.HeaderName
        {
        	get{return "7bit";}
        }

	    #endregion
	}
}
