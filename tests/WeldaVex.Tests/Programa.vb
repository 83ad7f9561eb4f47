''' <summary>The program's forms are default instances of one process: its tests run one at a time.</summary>
<CollectionDefinition("Programa", DisableParallelization:=True)>
Public Class Programa
End Class
