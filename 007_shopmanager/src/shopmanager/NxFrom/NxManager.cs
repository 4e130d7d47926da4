namespace shopmanager.NxFrom
{
    /// <summary>
    /// NxData 管理的基础资料：单位、颜色、尺码、规格
    /// </summary>
    public enum NxManager { NxDW, NxCL, NxCM, NxGG }

    /// <summary>
    /// NxData 的操作：添加、修改
    /// </summary>
    public enum NxDataType { NxAdd, NxEdit }
}
