' Builds the per-user row filter that profiles apply to the operator and operator-contract
' entities. GetProfileFilter first asks GetProfileType for the filter kind, then, for the
' recognized entity names, fills a complex filter that pairs a key field of the form with the same
' field in a profile source limited to the given user. Entity names compare case-insensitively
' because of Option Compare Text.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Namespace Expertis.Business.RH
Public Class ProfilerManager
    Implements IProfile

    Public Function GetProfileFilter(ByVal Entity As String, _
                                        ByVal IdUsuario As System.Guid) _
                                        As Cyrinex.Expertis.Engine.ProfileFilter _
                                        Implements IProfile.GetProfileFilter


        Dim Profile As New ProfileFilter
        ' For an unrecognized entity this yields Standard and the Select below leaves
        ' ComplexFilter as constructed.
        Profile.FilterType = GetProfileType(Entity)
        Select Case Entity
            Case "Operario", "RHOperario"
                ' Both operator names share one source, and the form's IDOperario is paired with
                ' ProfileOperario's IDOperario for rows whose IDUsuario equals the user passed in.
                Profile.ComplexFilter.Source = "ProfileOperario"
                Profile.ComplexFilter.LinkFields.FormFields = New String() {"IDOperario"}
                Profile.ComplexFilter.LinkFields.ProfileFields = New String() {"IDOperario"}
                Profile.ComplexFilter.WhereClause = New GuidFilterItem("IDUsuario", IdUsuario)

            Case "RHOperarioContrato"
                Profile.ComplexFilter.Source = "ProfileOperarioContrato"
                Profile.ComplexFilter.LinkFields.FormFields = New String() {"IDOpContrato"}
                Profile.ComplexFilter.LinkFields.ProfileFields = New String() {"IDOpContrato"}
                Profile.ComplexFilter.WhereClause = New GuidFilterItem("IDUsuario", IdUsuario)

        End Select
        Return Profile
    End Function

    Public Function GetProfileType(ByVal Entity As String) As Cyrinex.Expertis.Engine.ProfileType Implements IProfile.GetProfileType
        Select Case Entity
            ' Keep this list in step with the Case branches in GetProfileFilter, or an entity
            ' would get OpFilter with no filter source set.
            Case "RHOperario", "Operario", "RHOperarioContrato"

                Return ProfileType.OpFilter
            Case Else
                Return ProfileType.Standard
        End Select
    End Function

End Class
End Namespace
