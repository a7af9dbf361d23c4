' Windows Forms and the program's shared state (the USB send buffer, the open module forms, frm_Main) allow one test
' at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
