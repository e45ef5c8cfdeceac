' The tests start servers, AppDomains and the SQL Server stand-in; under Mono they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
