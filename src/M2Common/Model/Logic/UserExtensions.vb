' Extension methods that map user account rows to detail models, delegate lookups and
' per-department permissions, and back again. ToDetailModel gathers delegates through
' GetDelegatesLookup, which resolves each delegate row with GetDelegateUserLookup. FromAbstraction
' finds or creates a row in the given table according to two flags, copies the detail onto it, and
' reports any failure as an invalid request.
Imports DB_1_0
Imports M2Common.Model.Abstraction

Namespace Model.Logic
Public Module UserExtensions

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToDetailModel(oRow As UserAccountRow) As UserDetail
        Dim oUser As New UserDetail()
        oUser.ID = oRow.UserID
        oUser.UserLogin = oRow.UserLogin
        oUser.Name = oRow.UserName
        oUser.Type = oRow.UserTypeID
        oUser.Delegates = oRow.GetDelegatesLookup
        oUser.ContactInfo = New ContactInfo
        ' Every contact field falls back to an empty string, so ContactInfo never holds Nothing
        ' for these values.
        oUser.ContactInfo.Email = oRow.FieldValueSafe(Of String)("Email", "")
        oUser.ContactInfo.Fax = oRow.FieldValueSafe(Of String)("Fax", "")
        oUser.ContactInfo.FirstName = oRow.FieldValueSafe(Of String)("FirstName", "")
        oUser.ContactInfo.LastName = oRow.FieldValueSafe(Of String)("LastName", "")
        oUser.ContactInfo.Phone = oRow.FieldValueSafe(Of String)("Phone", "")
        oUser.ContactInfo.Salutation = oRow.FieldValueSafe(Of String)("Salutation", "")
        oUser.ContactInfo.Title = oRow.FieldValueSafe(Of String)("Title", "")
        Return oUser
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Function GetDelegatesLookup(oUser As UserAccountRow) As List(Of UserLookup)
        Return oUser.GetUserDelegateRowsByUserAccountUserDelegate().Select(Function(oDel) GetDelegateUserLookup(oDel)).ToList()
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Function GetDelegateUserLookup(oDel As UserDelegateRow) As UserLookup
        Dim oUserAccount = oDel.UserAccountRowByUserAccountUserDelegate_Delegate
        ' When the delegate's account row cannot be resolved, a lookup is still returned, with the
        ' stored DelegateUserID and the name "unknown".
        If oUserAccount IsNot Nothing Then
            Return oUserAccount.ToLookup(Of UserLookup)()
        End If
        Return New Abstraction.UserLookup With {
            .ID = oDel.DelegateUserID,
            .Name = "unknown"
        }
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function GetDepartmentPermissions(oUser As UserAccountRow) As List(Of DepartmentPermissions)
        ' Each UserDepartmentRow gives one permissions entry, carrying its role flags and the
        ' model from GetClerkPermissionsModel.
        Return oUser.GetUserDepartmentRows().Select(Function(oUserDept As UserDepartmentRow) New DepartmentPermissions With {
            .Approver = oUserDept.Approver,
            .Initiator = oUserDept.Initiator,
            .Manager = oUserDept.Manager,
            .Preparer = oUserDept.Preparer,
            .Prime = oUserDept.Prime,
            .Vote = oUserDept.Voter,
            .ClerkPermissions = oUserDept.GetClerkPermissionsModel()
        }).ToList()

    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function FromAbstraction(oTable As UserAccountDataTable, oData As UserDetail, fFindExistingRow As Boolean, fCreateNewRow As Boolean) As UserAccountRow
        Try
            Dim oRow As UserAccountRow = Nothing
            ' If both flags are False, or the lookup fails and creation is off, the result is
            ' Nothing.
            If fFindExistingRow = True Then
                oRow = oTable.FindByUserID(oData.ID)
            End If
            If oRow Is Nothing Then
                If fCreateNewRow = True Then
                    oRow = oTable.NewUserAccountRow()
                    ' The new row is added to the table before its fields are set, so its RowState
                    ' is Added when it is checked below.
                    oTable.AddUserAccountRow(oRow)
                End If
            End If
            If oRow Is Nothing Then
                Return Nothing
            End If
            ' With no ContactInfo, the contact columns of an existing row are left as they are.
            ' Email, Fax, Phone and Title go through SetNullableField, while the name fields are
            ' assigned directly.
            If oData.ContactInfo IsNot Nothing Then
                oRow.SetNullableField("Email", oData.ContactInfo.Email)
                oRow.SetNullableField("Fax", oData.ContactInfo.Fax)


                oRow.SetNullableField("Phone", oData.ContactInfo.Phone)
                oRow.SetNullableField("Title", oData.ContactInfo.Title)
                oRow.FirstName = oData.ContactInfo.FirstName
                oRow.LastName = oData.ContactInfo.LastName
                oRow.Salutation = oData.ContactInfo.Salutation
            End If

            ' A password that Util.Empty judges empty leaves the stored Password column untouched.
            If Util.Empty(oData.Password) = False Then
                oRow.Password = Util.HashMD5BinHex(oData.Password)
            End If

            oRow.UserLogin = oData.UserLogin
            oRow.UserName = oData.Name

            oRow.UserTypeID = oData.Type

            ' Only newly created rows get Disabled set to False. An existing row keeps its current
            ' Disabled value.
            If oRow.RowState = DataRowState.Added Then
                oRow.Disabled = False
            End If
            Return oRow
        Catch ex As Exception
            ' Any failure is rethrown as an invalid request error that wraps the original
            ' exception. The Return Nothing after it runs only if that call returns.
            RecordUpdateResult.ThrowInvalidRequestError("Unable to create a User record from the supplied data", ex)
            Return Nothing
        End Try
    End Function
End Module
End Namespace
