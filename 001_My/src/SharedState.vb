''' <summary>
''' Fields are shared program-wide; version, report and random source remain Nothing until some code
''' assigns them.
''' </summary>
Module SharedState

    Friend AssemblyVersion As System.Version

    Friend ActiveContext As FeedbackReport

    Friend RandomSource As Random

    Friend ReadOnly ResourceTextOne As String

    Friend ReadOnly ResourceTextTwo As String

    Friend ReadOnly ResourceTextThree As String

End Module
