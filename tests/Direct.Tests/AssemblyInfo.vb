' The program's forms and its shared state (Config, Models, the project) are one per process, as in the program.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
