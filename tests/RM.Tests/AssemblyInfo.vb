' The program keeps its state in shared globals and default form instances: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
