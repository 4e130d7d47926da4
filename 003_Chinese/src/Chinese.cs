/*
 * Builds a string of initial letters, one per input character, from a shared lookup table, falling
 * back to ChineseToPinYin.ConvertGetFrist when the table is unset, has no matching row, or the
 * lookup throws. Because the table is static, setting NxDt affects every later call.
 */
using System;
using System.Collections.Generic;
using System.Data;

namespace Chinese
{
    public class Chinese
    {
        /// <summary>
        /// Lookups read its "Chinese" and "Pinyin" columns.
        /// </summary>
        static DataTable Nx_Dt;

        public static DataTable NxDt
        {
            set { Nx_Dt = value; }
            get { return Nx_Dt; }
        }
        /// <summary>
        /// 获取汉字首字母
        /// </summary>
        public static string ConvertGetFrist(string hzString)
        {
            string pyString1 = "";
            char[] hz = hzString.ToCharArray();
            char hzs;
            for (int i = 0; i < hz.Length; i++)
            {
                hzs = (char)hz[i];

                if (NxDt != null)
                {
                    try
                    {
                        // Single quotes are doubled so a quote character stays a valid filter
                        // literal.
                        DataRow[] dataRows = NxDt.Select("Chinese='" + hzs.ToString().Replace("'", "''") + "'");
                        if (dataRows.Length > 0)
                        {
                            if (dataRows[0]["Pinyin"].ToString().Length == 1)
                            {
                                pyString1 += dataRows[0]["Pinyin"].ToString();
                            }
                            else
                            {
                                // Keeps only the first character; an empty Pinyin value makes
                                // Remove(1) throw, and the catch turns that into the fallback.
                                pyString1 += dataRows[0]["Pinyin"].ToString().Remove(1);
                            }
                        }
                        else
                        {
                            pyString1 += ChineseToPinYin.ChineseToPinYin.ConvertGetFrist(hzs.ToString());
                        }
                    }
                    catch
                    {
                        pyString1 += ChineseToPinYin.ChineseToPinYin.ConvertGetFrist(hzs.ToString());
                    }

                }
                else
                {
                    pyString1 += ChineseToPinYin.ChineseToPinYin.ConvertGetFrist(hzs.ToString());
                }

            }
            return pyString1;
        }
    }
}
