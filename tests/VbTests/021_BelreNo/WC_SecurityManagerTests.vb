' Checks WC_SecurityManager.GetUserAccessType against a RoleSecurity table rebuilt for each test.
' In that table role 3 has rows for two elements and role 4 has one.
Imports System.Data.SqlClient
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' A role's access levels read from its RoleSecurity rows (labels matched to the element names),
    ''' against the SQL Server stand-in.
    ''' </summary>
    Public Class WC_SecurityManagerTests
        Implements IClassFixture(Of SqlServerFixture)

        Private ReadOnly mstr_ConnectionString As String

        ''' <summary>
        ''' xUnit creates a new instance for each test, so the drop and recreate here give every
        ''' test exactly these three rows, with identity values starting again at 1.
        ''' </summary>
        Public Sub New(fixture As SqlServerFixture)
            mstr_ConnectionString = fixture.ConnectionString
            Using cn As New SqlConnection(fixture.ConnectionString)
                cn.Open()
                For Each sql As String In New String() {
                    "Drop Table RoleSecurity",
                    "Create Table RoleSecurity (RoleSecurityID int IDENTITY(1,1) NOT NULL PRIMARY KEY, UserRoleID int, SecurityElement nvarchar(100), AccessType int)",
                    "Insert Into RoleSecurity (UserRoleID, SecurityElement, AccessType) Values (3, 'Automated Jobs', 0)",
                    "Insert Into RoleSecurity (UserRoleID, SecurityElement, AccessType) Values (3, 'Events Module', 1)",
                    "Insert Into RoleSecurity (UserRoleID, SecurityElement, AccessType) Values (4, 'Automated Jobs', 1)"}
                    Using cmd As New SqlCommand(sql, cn)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
        End Sub

        <Fact>
        Public Sub The_role_rows_set_the_levels_by_label_and_an_element_without_a_row_is_full_access()
            Dim objManager As New WC_SecurityManager With {.ConnectionString = mstr_ConnectionString}
            ' The row labelled 'Automated Jobs' (AccessType 0) gives NoAccess for Automated_Jobs,
            ' and 'Events Module' (AccessType 1) gives ReadOnlyAccess. Role 4's row for the same
            ' label has no effect on role 3.
            Assert.Equal(WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess, objManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Automated_Jobs, 3))
            Assert.Equal(WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess, objManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Events_Module, 3))
            ' Contacts_Module has no row for role 3 and comes back as FullAccess.
            Assert.Equal(WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess, objManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Contacts_Module, 3))
            ' Report_Writer has no row either, yet NoAccess is expected, so a missing row does not
            ' mean full access for every element.
            Assert.Equal(WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess, objManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Report_Writer, 3))
        End Sub

    End Class

End Namespace
