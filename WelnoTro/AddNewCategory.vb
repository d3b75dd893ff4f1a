''' <summary>
''' Dialog that takes a category name, adds it through the main window's feed manager for whichever
''' view that window shows ("Channels" or "StickyNews"), then rebuilds that view's list and selects
''' the new entry. Pressing Enter in the text box and clicking Ok run the same handler. Failure is
''' read from an error flag on the feed manager. On failure the dialog stays open; on success it
''' closes.
''' </summary>
Public Class AddNewCategory

#Region "Form Startup and Shutdown"

    Private Sub AddNewCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = New Icon(Me.GetType, "AppIcon.ico")
        NC_txtCategoryName.Focus()

    End Sub

#End Region

#Region "Create New Category"

    Private Sub NC_txtCategoryName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NC_txtCategoryName.KeyDown
        ' Key code 13 is Enter. The form sets no AcceptButton, so this gives Enter the same path
        ' as the Ok button. It runs on the key's press: the release of an Enter that closed a
        ' message box comes back to this box and must not run it again.
        If e.KeyCode = Keys.Enter Then
            NC_cmdOk_Click(sender, e)
        End If
    End Sub

    Private Sub NC_cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NC_cmdOk.Click

        ' Only an exactly empty name is refused here; a name of spaces still goes on to the add
        ' call.
        If NC_txtCategoryName.Text <> "" Then

            ' If ViewMode is neither value, nothing is added and the error flag is read as the
            ' last add call left it.
            If InstanceReferences.MainWindowClass.ViewMode = "Channels" Then

                InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.AddNewCategory(NC_txtCategoryName.Text)

            ElseIf InstanceReferences.MainWindowClass.ViewMode = "StickyNews" Then

                InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.AddNewStickyNewsCategory(NC_txtCategoryName.Text)

            End If

            ' The add methods report failure through this flag, not a return value; on failure the
            ' typed name stays in the box for another try.
            If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.AddNewCategoryError = True Then

                MsgBox("WelnoTro was unable to add a new category!" & vbCr & _
                       vbCr & "Possible Causes:" & vbCr & "-The category name already exists." & vbCr & _
                       "-The category name contains invalid characters.", MsgBoxStyle.Critical)
                NC_txtCategoryName.Focus()

            Else

                If InstanceReferences.MainWindowClass.ViewMode = "Channels" Then

                    ' The combo is refilled from the category array before the search below, so
                    ' the item indexes match the array.
                    InstanceReferences.ImportDataClass.PlaceCategoryListIntoComboBox(InstanceReferences.MainWindowClass.ChannelCategoriesCombo)

                    ' The array is scanned from index 1, so entry i maps to combo item i - 1: a
                    ' match at i = 3 selects item 2. The compare is exact text, the first match
                    ' wins, and with no match the selection is left as it was.
                    For i As Integer = 1 To UBound(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.CategoryListArray)
                        If InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.CategoryListArray(i).Category = NC_txtCategoryName.Text Then
                            InstanceReferences.MainWindowClass.ChannelCategoriesCombo.SelectedIndex = i - 1
                            Exit For
                        End If
                    Next

                ElseIf InstanceReferences.MainWindowClass.ViewMode = "StickyNews" Then

                    ' Both the list view and the menu are rebuilt, so each shows the new category.
                    InstanceReferences.ImportDataClass.PlaceStickyNewsCategoryListIntoListview(InstanceReferences.MainWindowClass.StickyNewsCategoryList)
                    InstanceReferences.ImportDataClass.PlaceStickyNewsCategoryListIntoMenu()

                    ' The same offset applies: a match at i = 1 selects the first list view item.
                    For i As Integer = 1 To UBound(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray)
                        If InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(i).Name = NC_txtCategoryName.Text Then
                            InstanceReferences.MainWindowClass.StickyNewsCategoryList.Items(i - 1).Selected = True
                            Exit For
                        End If
                    Next

                End If

                Me.Close()

            End If

        Else

            MsgBox("Please, enter a name for your category first!", MsgBoxStyle.Exclamation)
            NC_txtCategoryName.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Cancel closes without adding anything.
    ''' </summary>
    Private Sub NC_cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NC_cmdCancel.Click
        Me.Close()
    End Sub

#End Region

End Class
