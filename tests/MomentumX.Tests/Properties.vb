' The program keeps its state in globals and default form instances, as it does on the desktop:
' the tests share them, so they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
