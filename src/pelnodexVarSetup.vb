Namespace Global.pelnodexVarSetup

    ''' <summary>
    ''' The calling program's setup variables. The card modules only hand its user record on.
    ''' </summary>
    Public Class clsVarSetup

        Public Class userRecord
        End Class

    End Class

End Namespace
