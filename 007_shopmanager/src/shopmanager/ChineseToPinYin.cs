using System;
using System.Text;

namespace ChineseToPinYin
{
    /// <summary>
    /// 汉字拼音首字母：GB2312 一级汉字按拼音排序，由区位码所在区段得出首字母
    /// </summary>
    public class ChineseToPinYin
    {
        // 各字母第一个汉字的 GB2312 编码（啊 芭 擦 搭 蛾 发 噶 哈 击 喀 垃 妈 拿 哦 啪 期 然 撒 塌 挖 昔 压 匝），一级汉字止于 0xD7F9
        static readonly int[] NxCode = { 0xB0A1, 0xB0C5, 0xB2C1, 0xB4EE, 0xB6EA, 0xB7A2, 0xB8C1, 0xB9FE, 0xBBF7, 0xBFA6, 0xC0AC, 0xC2E8,
            0xC4C3, 0xC5B6, 0xC5BE, 0xC6DA, 0xC8BB, 0xC8F6, 0xCBFA, 0xCDDA, 0xCEF4, 0xD1B9, 0xD4D1, 0xD7FA };
        const string NxLetter = "ABCDEFGHJKLMNOPQRSTWXYZ";

        /// <summary>
        /// 获取汉字首字母；不是一级汉字的字符原样返回
        /// </summary>
        public static string ConvertGetFrist(string hzString)
        {
            StringBuilder NxSb = new StringBuilder();
            foreach (char hz in hzString)
            {
                byte[] b = Encoding.GetEncoding("gb2312").GetBytes(hz.ToString());
                int code = b.Length == 2 ? b[0] * 256 + b[1] : 0;
                int i = NxCode.Length - 1;
                while (i >= 0 && code < NxCode[i]) i--;
                NxSb.Append(i >= 0 && i < NxLetter.Length ? NxLetter[i] : hz);
            }
            return NxSb.ToString();
        }
    }
}
