Partial Friend NotInheritable Class MainForm
    ' TEMPORARY: placeholders so the build runs; issue 4 writes these members for real.
    Friend Sub VarsSubWin_ReWriteLabels()
    End Sub

    Friend Function btnSubstVar() As Control
        Return BotAdicVarSubst
    End Function

    Friend Function DescartesVarSubstInput() As Control
        Return BotRemovVarSubst
    End Function
End Class
