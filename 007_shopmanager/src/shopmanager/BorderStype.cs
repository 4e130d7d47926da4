/// <summary>
/// 子窗体边框大小（皮肤 BorderStype_Top/_Down/_Left/_Right）
/// </summary>
public struct BorderStype
{
    /// <summary>
    /// Widths of the four edges, where Down is the bottom edge; a default instance has all four at
    /// zero.
    /// </summary>
    public int Top, Down, Left, Right;

    public BorderStype(int Top, int Down, int Left, int Right)
    {
        this.Top = Top; this.Down = Down; this.Left = Left; this.Right = Right;
    }
}

/// <summary>
/// 主窗体边框大小（皮肤 NxMainBorderStype_Top/_Down/_Left/_Right）
/// </summary>
public struct NxMainBorderStype
{
    /// <summary>
    /// Same four edges as BorderStype, kept as a separate type for the main window.
    /// </summary>
    public int Top, Down, Left, Right;

    public NxMainBorderStype(int Top, int Down, int Left, int Right)
    {
        this.Top = Top; this.Down = Down; this.Left = Left; this.Right = Right;
    }
}

/// <summary>
/// 窗体矩形（屏幕坐标），NxGetRect.NxRect 返回
/// </summary>
public struct RECT
{
    /// <summary>
    /// C# lays these fields out in declaration order, so reordering them changes the struct's
    /// memory layout.
    /// </summary>
    public int Left, Top, Right, Bottom;
}
