' The tests share the program's process-wide state (settings, temp variable, Shared fields): one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
