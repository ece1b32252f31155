''' <summary>
''' One instruction of a macro player. The context is shared by the instructions of one run.
''' </summary>
Public MustInherit Class PlayerInstruction

    Public MustOverride Sub Execute(ByVal context As IDictionary)

End Class
