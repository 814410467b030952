' The tests drive Windows Forms windows and one shared data-source setting: they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
