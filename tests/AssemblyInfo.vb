'窗体和通讯状态是共享的：测试逐个运行
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
