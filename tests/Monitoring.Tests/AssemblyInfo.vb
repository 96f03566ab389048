' Tests run one at a time: they change the working directory and open forms.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
