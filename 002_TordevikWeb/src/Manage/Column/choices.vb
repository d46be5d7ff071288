Namespace Manage

    ''' <summary>The lists that the column and special forms share: the roles that may view, and the comment vote groups.</summary>
    Friend Module Choices

        ''' <summary>Fills the list with the roles, those of <paramref name="selected"/> (ids separated by commas) checked.</summary>
        Sub ShowRoles(ByVal list As CheckBoxList, ByVal selected As String)
            Dim ids As String() = selected.Split(","c)
            For Each role As DataRow In New Tordevik.MembershipModule.BLL.Roles().GetRoles().Rows
                list.Items.Add(New ListItem(role("RoleName").ToString(), role("RoleId").ToString()) With {.Selected = ids.Contains(role("RoleId").ToString())})
            Next
        End Sub

        ''' <summary>The ids of the checked roles, separated by commas.</summary>
        Function ReadRoles(ByVal list As CheckBoxList) As String
            Return String.Join(",", list.Items.Cast(Of ListItem)().Where(Function(item) item.Selected).Select(Function(item) item.Value))
        End Function

        ''' <summary>Fills the list with none (0) and the comment vote groups, <paramref name="selected"/> chosen.</summary>
        Sub ShowVoteGroups(ByVal list As DropDownList, ByVal selected As Integer)
            list.Items.Add(New ListItem("不使用", "0"))
            For Each group As DataRow In Tordevik.DAL.NewsItemBll.VoteGroups.GetList("GroupId").Rows
                list.Items.Add(New ListItem(group("GroupName").ToString(), group("GroupId").ToString()))
            Next
            list.SelectedValue = selected.ToString()
        End Sub

    End Module

End Namespace
