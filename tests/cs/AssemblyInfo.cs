// The tests share one data file (Application.StartupPath\Data\EvvevanData.mdb), so they run one at a time.
[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]
