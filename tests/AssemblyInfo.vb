' The test classes run one after another: several of them open windows, and Mono's Windows Forms
' can't be started from two threads at once (one of them then fails with "Could not open display").
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
