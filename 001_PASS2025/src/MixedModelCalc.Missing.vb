Partial Module MixedModelCalc

    ''' <summary>
    ''' Turns the parsed model description Source (the fixed model for index 0, random component
    ''' index otherwise) into the linear-model record Model: its text, maximum order and terms. Each
    ''' term keeps its name and order, and its variables are sorted into class variables and
    ''' continuous variables (Type 4) by their position in Model.Vars (matched on VarNo). A parse
    ''' error of Source, or a term variable missing from Model.Vars, is left in Model.FormError.
    ''' </summary>
    Public Sub BuildModelTerms(ByRef index As Integer, ByRef Model As LinearModelTypes.MdlModelType, ByRef Source As MixedModelTypes.MxM_MDLType)
        Dim t As Integer, v As Integer, k As Integer
        Model.FormError = Source.FormError
        If Len(Model.FormError) > 0 Then Exit Sub
        Model.InModel = Source.Mdl
        Model.MaxOrder = Source.MaxOrder
        Model.NumTerms = Source.NumTerms
        ReDim Model.Terms(Math.Max(0, Source.NumTerms))
        For t = 1 To Source.NumTerms
            With Source.Terms(t)
                Model.Terms(t).Name = .Name
                Model.Terms(t).NameCase = .Name
                Model.Terms(t).NumVars = .NumVars
                Model.Terms(t).Order = .NumVars
                Model.Terms(t).Active = 1
                Dim classIds(.NumVars) As Integer, continuousIds(.NumVars) As Integer
                Dim numClass As Integer = 0, numContinuous As Integer = 0
                For v = 1 To .NumVars
                    Dim position As Integer = 0
                    If Model.Vars IsNot Nothing Then
                        For k = 1 To Model.Vars.GetUpperBound(0)
                            If Model.Vars(k).Var.VarNo = .Vars(v).VarNo Then
                                position = k
                                Exit For
                            End If
                        Next k
                    End If
                    If position = 0 Then
                        Model.FormError = "Variable " & .Vars(v).VarName & " of term " & .Name & " is not in the data."
                        Exit Sub
                    End If
                    If .Vars(v).Type = 4 Then
                        numContinuous += 1
                        continuousIds(numContinuous) = position
                    Else
                        numClass += 1
                        classIds(numClass) = position
                    End If
                Next v
                Model.Terms(t).V.NumClassVars = numClass
                Model.Terms(t).V.NumContinuousVars = numContinuous
                Model.Terms(t).V.ClassVarId = classIds
                Model.Terms(t).V.ContinuousVarId = continuousIds
            End With
        Next t
    End Sub

End Module
