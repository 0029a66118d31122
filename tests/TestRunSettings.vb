' The programs keep their state in shared modules and default form instances (Database.DataPath,
' Main), so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
