' WinForms runs on one thread here, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
