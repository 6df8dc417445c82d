' The forms are shared default instances: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
