' The tests share the program's globals (PubData, PubIni ...) and its forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
