' Mono's Windows Forms is not safe across threads: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
