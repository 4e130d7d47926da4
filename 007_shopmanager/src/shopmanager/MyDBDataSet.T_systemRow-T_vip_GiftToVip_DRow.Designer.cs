namespace shopmanager {
    
    
    /// <summary>
    ///表示强类型的 DataSet。
    ///</summary>
    public partial class MyDBDataSet : global::System.Data.DataSet {
        public partial class T_systemRow : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AfterZSPrint {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.AfterZSPrintColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“AfterZSPrint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.AfterZSPrintColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SmallPrinter {
                get {
                    try {
                        return ((string)(this[this.tableT_system.SmallPrinterColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“SmallPrinter”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.SmallPrinterColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string NormalPrinter {
                get {
                    try {
                        return ((string)(this[this.tableT_system.NormalPrinterColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“NormalPrinter”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.NormalPrinterColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SmallHead {
                get {
                    try {
                        return ((string)(this[this.tableT_system.SmallHeadColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“SmallHead”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.SmallHeadColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SmallTel {
                get {
                    try {
                        return ((string)(this[this.tableT_system.SmallTelColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“SmallTel”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.SmallTelColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SmallAddress {
                get {
                    try {
                        return ((string)(this[this.tableT_system.SmallAddressColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“SmallAddress”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.SmallAddressColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short DotLimit {
                get {
                    try {
                        return ((short)(this[this.tableT_system.DotLimitColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“DotLimit”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.DotLimitColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short Copys {
                get {
                    try {
                        return ((short)(this[this.tableT_system.CopysColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“Copys”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.CopysColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CustMonitorCom {
                get {
                    try {
                        return ((string)(this[this.tableT_system.CustMonitorComColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“CustMonitorCom”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.CustMonitorComColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CustMonitoBoTeLv {
                get {
                    try {
                        return ((string)(this[this.tableT_system.CustMonitoBoTeLvColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“CustMonitoBoTeLv”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.CustMonitoBoTeLvColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool VipAutoUp {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.VipAutoUpColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“VipAutoUp”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.VipAutoUpColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MoneyBoxPort {
                get {
                    try {
                        return ((string)(this[this.tableT_system.MoneyBoxPortColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“MoneyBoxPort”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.MoneyBoxPortColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool PosCursor {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.PosCursorColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PosCursor”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PosCursorColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool LookSelfData {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.LookSelfDataColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“LookSelfData”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.LookSelfDataColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short PosFontSize {
                get {
                    try {
                        return ((short)(this[this.tableT_system.PosFontSizeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PosFontSize”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PosFontSizeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AutoSetSeller {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.AutoSetSellerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“AutoSetSeller”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.AutoSetSellerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool PosDate {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.PosDateColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PosDate”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PosDateColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool TelAndDress {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.TelAndDressColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“TelAndDress”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.TelAndDressColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool posAigo {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.posAigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“posAigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.posAigoColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool PrintVipPoint {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.PrintVipPointColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PrintVipPoint”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PrintVipPointColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AutoEditFrm {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.AutoEditFrmColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“AutoEditFrm”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.AutoEditFrmColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool PrintSPBM {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.PrintSPBMColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PrintSPBM”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PrintSPBMColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public short noteCopys {
                get {
                    try {
                        return ((short)(this[this.tableT_system.noteCopysColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“noteCopys”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.noteCopysColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool PrintNote {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.PrintNoteColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PrintNote”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PrintNoteColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int BeforeVipDay {
                get {
                    try {
                        return ((int)(this[this.tableT_system.BeforeVipDayColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“BeforeVipDay”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.BeforeVipDayColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool pos58aigo {
                get {
                    try {
                        return ((bool)(this[this.tableT_system.pos58aigoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“pos58aigo”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.pos58aigoColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int id {
                get {
                    return ((int)(this[this.tableT_system.idColumn]));
                }
                set {
                    this[this.tableT_system.idColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PosName {
                get {
                    try {
                        return ((string)(this[this.tableT_system.PosNameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PosName”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PosNameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PosWidth {
                get {
                    try {
                        return ((string)(this[this.tableT_system.PosWidthColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“PosWidth”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.PosWidthColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MCPercent {
                get {
                    try {
                        return ((string)(this[this.tableT_system.MCPercentColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“MCPercent”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.MCPercentColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SLPercent {
                get {
                    try {
                        return ((string)(this[this.tableT_system.SLPercentColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“SLPercent”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.SLPercentColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ZKPercent {
                get {
                    try {
                        return ((string)(this[this.tableT_system.ZKPercentColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“ZKPercent”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.ZKPercentColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string HJPercent {
                get {
                    try {
                        return ((string)(this[this.tableT_system.HJPercentColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_system”中列“HJPercent”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_system.HJPercentColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSoftTitleNull() {
                return this.IsNull(this.tableT_system.SoftTitleColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSoftTitleNull() {
                this[this.tableT_system.SoftTitleColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTrayIconNull() {
                return this.IsNull(this.tableT_system.TrayIconColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTrayIconNull() {
                this[this.tableT_system.TrayIconColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOutOfKcNull() {
                return this.IsNull(this.tableT_system.OutOfKcColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOutOfKcNull() {
                this[this.tableT_system.OutOfKcColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsBakPathNull() {
                return this.IsNull(this.tableT_system.BakPathColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetBakPathNull() {
                this[this.tableT_system.BakPathColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMoneyToPointNull() {
                return this.IsNull(this.tableT_system.MoneyToPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMoneyToPointNull() {
                this[this.tableT_system.MoneyToPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsAfterXFPrintNull() {
                return this.IsNull(this.tableT_system.AfterXFPrintColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetAfterXFPrintNull() {
                this[this.tableT_system.AfterXFPrintColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsAfterZSPrintNull() {
                return this.IsNull(this.tableT_system.AfterZSPrintColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetAfterZSPrintNull() {
                this[this.tableT_system.AfterZSPrintColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSmallPrinterNull() {
                return this.IsNull(this.tableT_system.SmallPrinterColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSmallPrinterNull() {
                this[this.tableT_system.SmallPrinterColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsNormalPrinterNull() {
                return this.IsNull(this.tableT_system.NormalPrinterColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetNormalPrinterNull() {
                this[this.tableT_system.NormalPrinterColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSmallHeadNull() {
                return this.IsNull(this.tableT_system.SmallHeadColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSmallHeadNull() {
                this[this.tableT_system.SmallHeadColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSmallTelNull() {
                return this.IsNull(this.tableT_system.SmallTelColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSmallTelNull() {
                this[this.tableT_system.SmallTelColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSmallAddressNull() {
                return this.IsNull(this.tableT_system.SmallAddressColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSmallAddressNull() {
                this[this.tableT_system.SmallAddressColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDotLimitNull() {
                return this.IsNull(this.tableT_system.DotLimitColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDotLimitNull() {
                this[this.tableT_system.DotLimitColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCopysNull() {
                return this.IsNull(this.tableT_system.CopysColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCopysNull() {
                this[this.tableT_system.CopysColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCustMonitorComNull() {
                return this.IsNull(this.tableT_system.CustMonitorComColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCustMonitorComNull() {
                this[this.tableT_system.CustMonitorComColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCustMonitoBoTeLvNull() {
                return this.IsNull(this.tableT_system.CustMonitoBoTeLvColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCustMonitoBoTeLvNull() {
                this[this.tableT_system.CustMonitoBoTeLvColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsVipAutoUpNull() {
                return this.IsNull(this.tableT_system.VipAutoUpColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetVipAutoUpNull() {
                this[this.tableT_system.VipAutoUpColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMoneyBoxPortNull() {
                return this.IsNull(this.tableT_system.MoneyBoxPortColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMoneyBoxPortNull() {
                this[this.tableT_system.MoneyBoxPortColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPosCursorNull() {
                return this.IsNull(this.tableT_system.PosCursorColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPosCursorNull() {
                this[this.tableT_system.PosCursorColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsLookSelfDataNull() {
                return this.IsNull(this.tableT_system.LookSelfDataColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetLookSelfDataNull() {
                this[this.tableT_system.LookSelfDataColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPosFontSizeNull() {
                return this.IsNull(this.tableT_system.PosFontSizeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPosFontSizeNull() {
                this[this.tableT_system.PosFontSizeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsAutoSetSellerNull() {
                return this.IsNull(this.tableT_system.AutoSetSellerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetAutoSetSellerNull() {
                this[this.tableT_system.AutoSetSellerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPosDateNull() {
                return this.IsNull(this.tableT_system.PosDateColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPosDateNull() {
                this[this.tableT_system.PosDateColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTelAndDressNull() {
                return this.IsNull(this.tableT_system.TelAndDressColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTelAndDressNull() {
                this[this.tableT_system.TelAndDressColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsposAigoNull() {
                return this.IsNull(this.tableT_system.posAigoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetposAigoNull() {
                this[this.tableT_system.posAigoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPrintVipPointNull() {
                return this.IsNull(this.tableT_system.PrintVipPointColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPrintVipPointNull() {
                this[this.tableT_system.PrintVipPointColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsAutoEditFrmNull() {
                return this.IsNull(this.tableT_system.AutoEditFrmColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetAutoEditFrmNull() {
                this[this.tableT_system.AutoEditFrmColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPrintSPBMNull() {
                return this.IsNull(this.tableT_system.PrintSPBMColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPrintSPBMNull() {
                this[this.tableT_system.PrintSPBMColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnoteCopysNull() {
                return this.IsNull(this.tableT_system.noteCopysColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnoteCopysNull() {
                this[this.tableT_system.noteCopysColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPrintNoteNull() {
                return this.IsNull(this.tableT_system.PrintNoteColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPrintNoteNull() {
                this[this.tableT_system.PrintNoteColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsBeforeVipDayNull() {
                return this.IsNull(this.tableT_system.BeforeVipDayColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetBeforeVipDayNull() {
                this[this.tableT_system.BeforeVipDayColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ispos58aigoNull() {
                return this.IsNull(this.tableT_system.pos58aigoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setpos58aigoNull() {
                this[this.tableT_system.pos58aigoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPosNameNull() {
                return this.IsNull(this.tableT_system.PosNameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPosNameNull() {
                this[this.tableT_system.PosNameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPosWidthNull() {
                return this.IsNull(this.tableT_system.PosWidthColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPosWidthNull() {
                this[this.tableT_system.PosWidthColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMCPercentNull() {
                return this.IsNull(this.tableT_system.MCPercentColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMCPercentNull() {
                this[this.tableT_system.MCPercentColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSLPercentNull() {
                return this.IsNull(this.tableT_system.SLPercentColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSLPercentNull() {
                this[this.tableT_system.SLPercentColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsZKPercentNull() {
                return this.IsNull(this.tableT_system.ZKPercentColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetZKPercentNull() {
                this[this.tableT_system.ZKPercentColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsHJPercentNull() {
                return this.IsNull(this.tableT_system.HJPercentColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetHJPercentNull() {
                this[this.tableT_system.HJPercentColumn] = global::System.Convert.DBNull;
            }
        }
        
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class T_vip_GiftToVip_DRow : global::System.Data.DataRow {
            
            private T_vip_GiftToVip_DDataTable tableT_vip_GiftToVip_D;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal T_vip_GiftToVip_DRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableT_vip_GiftToVip_D = ((T_vip_GiftToVip_DDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ID {
                get {
                    return ((int)(this[this.tableT_vip_GiftToVip_D.IDColumn]));
                }
                set {
                    this[this.tableT_vip_GiftToVip_D.IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string M_ID {
                get {
                    try {
                        return ((string)(this[this.tableT_vip_GiftToVip_D.M_IDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_D”中列“M_ID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_D.M_IDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string GoodID {
                get {
                    try {
                        return ((string)(this[this.tableT_vip_GiftToVip_D.GoodIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_D”中列“GoodID”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_D.GoodIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double CostPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_vip_GiftToVip_D.CostPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_D”中列“CostPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_D.CostPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double OutPrice {
                get {
                    try {
                        return ((double)(this[this.tableT_vip_GiftToVip_D.OutPriceColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_D”中列“OutPrice”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_D.OutPriceColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double SL {
                get {
                    try {
                        return ((double)(this[this.tableT_vip_GiftToVip_D.SLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("表“T_vip_GiftToVip_D”中列“SL”的值为 DBNull。", e);
                    }
                }
                set {
                    this[this.tableT_vip_GiftToVip_D.SLColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
