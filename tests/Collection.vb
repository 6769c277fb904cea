''' <summary>
''' The program's state (the pdf module, the trial record's folder) is shared, so its tests run
''' one at a time.
''' </summary>
<CollectionDefinition("Program", DisableParallelization:=True)>
Public Class ProgramCollection
End Class
