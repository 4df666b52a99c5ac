' The forms share one display and the developer license is shared state: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
