''' <summary>
''' Compares two data rows by identity. Two Nothing rows match, and a Nothing row never matches a
''' real one. Otherwise rows match only when both their ID and their table type are equal.
''' </summary>
Public Module IDataRowExtensions


    <System.Runtime.CompilerServices.Extension()>
    Public Function IsSameAs(ByVal oThis As IDataRow, ByVal oOther As IDataRow) As Boolean
        If oThis Is Nothing Then
            Return oOther Is Nothing
        Else
            If oOther Is Nothing Then
                Return oThis Is Nothing
            Else
                Return oThis.ID = oOther.ID AndAlso oThis.TableType = oOther.TableType
            End If
        End If
    End Function

End Module
