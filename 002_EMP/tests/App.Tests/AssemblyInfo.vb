' Forms are created on one thread at a time: Mono's WinForms crashes the test host when tests run in parallel.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
