''' <summary>
''' A dialog that renames the category selected in the main window, in whichever of two view modes
''' it is showing. On load it copies the category's current name into the textbox. OK, or Enter,
''' sends the new name and the category's ID to the database layer, then reads an error flag on that
''' layer rather than a return value. On success it refreshes the in-memory lists and the visible
''' controls, then closes. On failure it stays open with focus back in the textbox, and in any other
''' view mode OK does nothing.
''' </summary>
Public Class RenameCategory

    Private Sub RenameCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the icon
        Me.Icon = New Icon(Me.GetType, "AppIcon.ico")

        'Place current category name into textbox
        If InstanceReferences.MainWindowClass.ViewMode = "Channels" Then
            ' Combo box indexes are one lower than CategoryListArray indexes, so SelectedIndex 2
            ' reads element 3; the OK handler uses the same offset to find the CategoryID.
            RC_txtNewCategoryName.Text = InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.CategoryListArray(InstanceReferences.MainWindowClass.ChannelCategoriesCombo.SelectedIndex + 1).Category
        ElseIf InstanceReferences.MainWindowClass.ViewMode = "StickyNews" Then
            ' The same plus-one offset maps the current StickyNews list index into
            ' StickyNewsCategoryListArray.
            RC_txtNewCategoryName.Text = InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(InstanceReferences.MainWindowClass.CurrentStickyNewsCategoryListIndex + 1).Name
        End If

        'Give textbox focus
        RC_txtNewCategoryName.Focus()
    End Sub

    ''' <summary>
    ''' Enter reuses the OK handler and passes this KeyEventArgs as its EventArgs; the handler reads
    ''' neither argument.
    ''' </summary>
    Private Sub RC_txtNewCategoryName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RC_txtNewCategoryName.KeyDown

        'On enter key
        If e.KeyCode = Keys.Return Then
            'Press ok button automatically
            RC_cmdOk_Click(sender, e)
        End If

    End Sub

    Private Sub RC_cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RC_cmdOk.Click

        ' ViewMode picks the array, the rename call and the error flag, matching the branch taken
        ' on load.
        If InstanceReferences.MainWindowClass.ViewMode = "Channels" Then
            'Rename the category in the database
            InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.RenameCategory(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.CategoryListArray(InstanceReferences.MainWindowClass.ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, RC_txtNewCategoryName.Text, "ReaderApp.RenameCategory.cmdOk")

            ' Success is known only from this flag on ManageFeeds, so it is checked right after
            ' the rename call.
            If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.RenameCategoryError = True Then
                MsgBox("WelnoTro was unable to rename the selected category!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-The category name already exists." & vbCr & "-The category name contains invalid characters.", MsgBoxStyle.Critical)
                ' The dialog stays open so the name can be corrected and submitted again.
                RC_txtNewCategoryName.Focus()
            Else
                'Update feed lists in memory and rebuild list
                InstanceReferences.ImportDataClass.RebuildCategoryList()

                'Update categories combo box
                InstanceReferences.MainWindowClass.ChannelCategoriesCombo.Items.Item(InstanceReferences.MainWindowClass.ChannelCategoriesCombo.SelectedIndex) = RC_txtNewCategoryName.Text
                'Close the form after renaming the category
                Me.Close()
            End If
        ElseIf InstanceReferences.MainWindowClass.ViewMode = "StickyNews" Then
            'Rename the StickyNews category in the database
            InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.RenameStickyNewsCategory(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(InstanceReferences.MainWindowClass.CurrentStickyNewsCategoryListIndex + 1).CategoryID, RC_txtNewCategoryName.Text, "ReaderApp.RenameCategory.cmdOk")

            ' The list view is refilled first, then the item at the stored index is selected
            ' again, and only then is the menu rebuilt.
            If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.RenameStickyNewsCategoryError = True Then
                MsgBox("WelnoTro was unable to rename the selected StickyNews category!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-The category name already exists." & vbCr & "-The category name is too long.", MsgBoxStyle.Critical)
                RC_txtNewCategoryName.Focus()
            Else
                'Update StickyNews feed category lists in memory and rebuild list
                InstanceReferences.ImportDataClass.PlaceStickyNewsCategoryListIntoListview(InstanceReferences.MainWindowClass.StickyNewsCategoryList)
                'Highlight renamed category
                InstanceReferences.MainWindowClass.StickyNewsCategoryList.Items(InstanceReferences.MainWindowClass.CurrentStickyNewsCategoryListIndex).Selected = True

                'Rebuild StickyNews feed category menu
                InstanceReferences.ImportDataClass.PlaceStickyNewsCategoryListIntoMenu()
                'Close the form after renaming the category
                Me.Close()
            End If
        End If

    End Sub

    Private Sub RC_cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RC_cmdCancel.Click
        Me.Close()
    End Sub
End Class
