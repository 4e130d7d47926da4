namespace shopmanager {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        public delegate void T_TuiHuoRowChangeEventHandler(object sender, T_TuiHuoRowChangeEvent e);
        public delegate void T_UserRowChangeEventHandler(object sender, T_UserRowChangeEvent e);
        public delegate void T_VIP_XiaoFei_DRowChangeEventHandler(object sender, T_VIP_XiaoFei_DRowChangeEvent e);
        public delegate void T_VIP_XiaoFei_MRowChangeEventHandler(object sender, T_VIP_XiaoFei_MRowChangeEvent e);
        public delegate void T_XiaoFei_DRowChangeEventHandler(object sender, T_XiaoFei_DRowChangeEvent e);
        public delegate void T_XiaoFei_MRowChangeEventHandler(object sender, T_XiaoFei_MRowChangeEvent e);
        public delegate void T_huoHuoSLRowChangeEventHandler(object sender, T_huoHuoSLRowChangeEvent e);
        public delegate void T_kc_KCYDRowChangeEventHandler(object sender, T_kc_KCYDRowChangeEvent e);
        public delegate void T_systemRowChangeEventHandler(object sender, T_systemRowChangeEvent e);
        public delegate void T_vip_GiftToVip_DRowChangeEventHandler(object sender, T_vip_GiftToVip_DRowChangeEvent e);
        public delegate void T_vip_GiftToVip_MRowChangeEventHandler(object sender, T_vip_GiftToVip_MRowChangeEvent e);
        public delegate void Table1RowChangeEventHandler(object sender, Table1RowChangeEvent e);
        public delegate void Tmp_BarcodeRowChangeEventHandler(object sender, Tmp_BarcodeRowChangeEvent e);
        public delegate void Tmp_CFZHRowChangeEventHandler(object sender, Tmp_CFZHRowChangeEvent e);
        public delegate void Tmp_DRowChangeEventHandler(object sender, Tmp_DRowChangeEvent e);
        public delegate void Tmp_MRowChangeEventHandler(object sender, Tmp_MRowChangeEvent e);
        public delegate void TuiHuoView1RowChangeEventHandler(object sender, TuiHuoView1RowChangeEvent e);
        public delegate void TuiHuoViewRowChangeEventHandler(object sender, TuiHuoViewRowChangeEvent e);
        public delegate void VipAllCorsdViewRowChangeEventHandler(object sender, VipAllCorsdViewRowChangeEvent e);
        public delegate void VipCostViewRowChangeEventHandler(object sender, VipCostViewRowChangeEvent e);
        public delegate void VipViewRowChangeEventHandler(object sender, VipViewRowChangeEvent e);
        public delegate void XiaoFeiSelectRowChangeEventHandler(object sender, XiaoFeiSelectRowChangeEvent e);
        public delegate void XiaoFeiTongJiRowChangeEventHandler(object sender, XiaoFeiTongJiRowChangeEvent e);
        public delegate void XiaoFeiViewRowChangeEventHandler(object sender, XiaoFeiViewRowChangeEvent e);
        public delegate void XiaoFei_MRowChangeEventHandler(object sender, XiaoFei_MRowChangeEvent e);
        public delegate void XiaoShouSelectRowChangeEventHandler(object sender, XiaoShouSelectRowChangeEvent e);
        public delegate void tmp_barcode_toRowChangeEventHandler(object sender, tmp_barcode_toRowChangeEvent e);
    }
}
#pragma warning restore 1591
