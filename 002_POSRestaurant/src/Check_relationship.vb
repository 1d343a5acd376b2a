''' <summary>
''' Decides whether a record may be deleted by counting the rows in other tables that still refer to
''' its id, through one shared Manage.ManageCon. Each function picks its query by the check_module
''' keyword and runs it with ExecScalar. It then compares the result as text: "0" returns True and
''' anything else returns False. Where two tables are checked, the first nonzero count returns at
''' once and the second query never runs. A keyword that matches no branch reaches End Function and
''' returns False, the Boolean default.
''' </summary>
Public Class Check_relationship
    Dim ObjAcc As New Manage.ManageCon
    Public Function check_Relationship(ByVal check_module As String, ByVal id As Integer) As Boolean
        Dim query As String = ""
        Dim checkrel As String = ""

        If check_module = "DeleteInitial" Then
            query = " select count(*) from Member where InitialID = " & id
            checkrel = ObjAcc.ExecScalar(query)
            ' The count comes back as a string and is compared with the literal "0". For example,
            ' three members holding InitialID 5 give "3", so the delete is refused.
            If checkrel <> "0" Then
                Return False
            Else
                Return True
            End If
        ElseIf check_module = "DeletePM" Then
            query = " select count(*) from Member where MemberType = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    Public Function check_Relationshipshop(ByVal check_module As String, ByVal id As Integer) As Boolean
        Dim query As String = ""
        Dim checkrel As String = ""

        If check_module = "DeleteSup" Then
            query = " select count(*) from Accounting where SupID = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            Else
                Return True
            End If
        End If
    End Function
    Public Function check_Relationship_item(ByVal check_module As String, ByVal id As Integer) As Boolean
        Dim query As String = ""
        Dim checkrel As String = ""

        If check_module = "DeleteCat" Then
            query = " select count(*) from Item_detail where CatID = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            Else
                Return True
            End If
        ElseIf check_module = "DeleteUnit" Then
            ' DeleteUnit passes only if the unit is unused in both Inventory and AdjustItem. The
            ' AdjustItem query runs only when the Inventory count is "0".
            query = " select count(*) from Inventory where UnitID = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            End If
            query = " select count(*) from AdjustItem where UnitID = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            Else
                Return True
            End If
        ElseIf check_module = "DeleteZone" Then
            query = " select count(*) from Item_detail where ZoneID = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            Else
                Return True
            End If
        ElseIf check_module = "DeleteItem" Then
            ' DeleteItem works the same way: it needs zero rows in Inventory first, then zero rows
            ' in food_formula.
            query = " select count(*) from Inventory where item_id = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            End If
            query = " select count(*) from food_formula where item_id = " & id
            checkrel = ObjAcc.ExecScalar(query)
            If checkrel <> "0" Then
                Return False
            Else
                Return True
            End If
        End If
    End Function
End Class
