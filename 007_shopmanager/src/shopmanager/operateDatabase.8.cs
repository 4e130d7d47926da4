using System;
using System.Data;
using System.Windows.Forms;

namespace shopmanager
{
    partial class operateDatabase
    {
        /// <summary>
        /// 结账：销售单写入 T_VIP_XiaoFei_M/D 和中间表 T_XiaoFei_M/D（列与挂单 GuaDan 相同，只是表名不同），
        /// 扣减销售库存 XSSL；有会员时（tb.Tag 为会员 XH）按消费积分比例 _XFJF 累计积分、金额、次数，并按积分升级。
        /// 取单（_QuDan）结账后删除原挂单。
        /// </summary>
        public static bool XiaoShouDan(DataTable dt, TextBox tb, string M_ID, DateTime OpDate)
        {
            try
            {
                DataTable vip = null;
                if (tb.Tag != null && tb.Tag.ToString() != "")
                {
                    vip = DataBase.DataBase.SelectDataTable("select * from VipView where XH = ?", Convert.ToInt64(tb.Tag));
                }
                bool hy = vip != null && vip.Rows.Count > 0;
                decimal tolMoney = 0;
                decimal jfMoney = 0;
                decimal tolCount = 0;
                foreach (DataRow dr in dt.Rows)
                {
                    if (dr.RowState == DataRowState.Deleted)
                    {
                        continue;
                    }
                    decimal xj = Math.Round(Convert.ToDecimal(dr["售价小计"]), Convert.ToInt32(GetSet.GetSet._XSW));
                    bool jf = hy && Convert.ToBoolean(dr["赠送积分"]);
                    tolMoney += xj;
                    tolCount += Convert.ToDecimal(dr["数量"]);
                    if (jf)
                    {
                        jfMoney += xj;
                    }
                    string sql = "INSERT INTO T_VIP_XiaoFei_D (M_ID,GoodID,OutPrice,CostPrice,myPrice,Sl,GoodAigo,TolMoney,YWY,YJHJ,JFF,Remark) VALUES(?,?,?,?,?,?,?,?,?,?,?,?)";
                    object[] values = { M_ID, Convert.ToString(dr["商品编号"]), Convert.ToDecimal(dr["售价"]), Convert.ToDecimal(dr["原价"]),
                        xj, Convert.ToDecimal(dr["数量"]), Convert.ToDecimal(dr["折扣"]), xj, Convert.ToString(dr["销售人员"]), xj, jf, Convert.ToString(dr["赠品说明"]) };
                    DataBase.DataBase.execnonsql(sql, values);
                    //中间表
                    DataBase.DataBase.execnonsql(sql.Replace("T_VIP_XiaoFei_D", "T_XiaoFei_D"), values);
                    DataBase.DataBase.execnonsql("UPDATE T_JCZL_Goods set XSSL = XSSL - ? where GoodID = ?", Convert.ToDecimal(dr["数量"]), Convert.ToString(dr["商品编号"]));
                }

                string myPoint = "0";
                if (hy)
                {
                    myPoint = GetNotXiaoShu((jfMoney / Convert.ToDecimal(GetSet.GetSet._XFJF)).ToString());
                }
                string m = "INSERT INTO T_VIP_XiaoFei_M (M_ID,CardNO,TolMoney,tolCount,TolPoint,OpWorker,OpDate) VALUES(?,?,?,?,?,?,?)";
                object[] mValues = { M_ID, hy ? vip.Rows[0]["CardNO"].ToString() : "", tolMoney, tolCount, Convert.ToDecimal(myPoint), GetSet.GetSet.UserName ?? "", OpDate.Date };
                DataBase.DataBase.execnonsql(m, mValues);
                DataBase.DataBase.execnonsql(m.Replace("T_VIP_XiaoFei_M", "T_XiaoFei_M"), mValues);

                if (hy)
                {
                    DataRow v = vip.Rows[0];
                    int point = Convert.ToInt32(myPoint) + Convert.ToInt32(GetNotXiaoShu(v["CardPoint"].ToString()));
                    DataBase.DataBase.execnonsql("update T_JCZL_Vip set CardPoint = ?,TolMoney = ?,TolCount = ? where XH = ?", point,
                        Convert.ToDecimal(v["TolMoney"]) + tolMoney, Convert.ToDecimal(v["TolCount"]) + 1, Convert.ToInt64(tb.Tag));
                    if (GetSet.GetSet._HuiYuanShengj)
                    {
                        string grade = "";
                        foreach (DataRow dr in DataBase.DataBase.SelectDataTable("SELECT ID, MinPoint FROM T_JCZL_VipGrade ORDER BY MinPoint").Rows)
                        {
                            if (Convert.ToInt32(dr["MinPoint"]) <= point)
                            {
                                grade = dr["ID"].ToString();
                            }
                        }
                        if (grade != "")
                        {
                            DataBase.DataBase.execnonsql("update T_JCZL_Vip set CardGrade = ? where XH = ?", Convert.ToInt64(grade), Convert.ToInt64(tb.Tag));
                        }
                    }
                }

                //取单结账后删除原挂单
                if (!string.IsNullOrEmpty(GetSet.GetSet._QuDan))
                {
                    DataBase.DataBase.execnonsql("delete FROM Tmp_M where M_ID = ?", GetSet.GetSet._QuDan);
                    DataBase.DataBase.execnonsql("delete FROM Tmp_D where M_ID = ?", GetSet.GetSet._QuDan);
                    GetSet.GetSet._QuDan = "";
                }
                return true;
            }
            catch (Exception ex)
            {
                journal.journal._journal(ex.Message, GetSet.GetSet.UserName);
                return false;
            }
        }
    }
}
