' The programs share their data files beside the executable and open WinForms windows: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
