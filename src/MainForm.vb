Public Class MainForm

#Region " Form Events "
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LoadFolders()

        'Set focus to the textbox by default
        Me.txtSearch.Select()
    End Sub
#End Region

#Region " Form Functions "
    ''' <summary>
    ''' Only asks for a parent folder when the saved one is missing or no longer exists.
    ''' </summary>
    Private Sub LoadFolders()
        Dim iLstImgFolders As New ImageList

        'Load and assign an image list we'll use for folders
        iLstImgFolders.Images.Add(My.Resources.folder1)
        Me.lvFolders.SmallImageList = iLstImgFolders

        'Perform necessary setup tasks
        If My.Settings.BasePath Is Nothing OrElse My.Settings.BasePath.Trim.Length <= 0 OrElse Not IO.Directory.Exists(My.Settings.BasePath) Then
            'We can shortcircuit the other option because we only reach this if the setting is blank or null
            Call SelectFolder()
        End If

        'Populate the list
        Call PopulateFolders()
    End Sub

    Private Sub SelectFolder()
        'First, set the FBD so that it starts with the last parent folder selected if it exists.
        If My.Settings.BasePath IsNot Nothing AndAlso My.Settings.BasePath.Trim.Length > 0 AndAlso IO.Directory.Exists(My.Settings.BasePath) Then
            ' Starts the dialog at the last parent folder so it is easy to change to a nearby one.
            Me.fbd.SelectedPath = My.Settings.BasePath
        End If

        'Set FBD properties
        Me.fbd.Description = "Select your parent folder -- the folder that contains all of the other folders you are trying to find."

        'Show the FBD -- could set result directly to the same value as the button but I'd like it to be more readable for the next guy
        Select Case fbd.ShowDialog(Me)
            ' Yes is handled the same as OK.
            Case Windows.Forms.DialogResult.OK, Windows.Forms.DialogResult.Yes
                'Saving the selected path to the settings means that we can just check an always-up-to-date setting value instead of needing some master variable somewhere
                My.Settings.BasePath = Me.fbd.SelectedPath
            Case Else
                ' Cancel closes the form, even when this was reached from the change-folder icon.
                ' OK asks again through recursion until a folder is chosen.
                Dim res As Windows.Forms.DialogResult = MessageBox.Show("Invalid folder.  Press OK to choose another or Cancel to exit.", "Invalid Folder", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

                If res = Windows.Forms.DialogResult.OK Then
                    Call SelectFolder()
                Else
                    Me.Close()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Lists the subfolders of BasePath that match SearchPattern. The default "*" lists them all.
    ''' </summary>
    Private Sub PopulateFolders(Optional ByVal SearchPattern As String = "*")
        Dim aryFolders() As String

        'Nothing to list without a valid parent folder
        If Not IO.Directory.Exists(My.Settings.BasePath) Then
            ' Exits when BasePath is Nothing, blank or gone, for example after the user cancelled
            ' the folder dialog.
            Exit Sub
        End If

        'First, set the form title
        Me.Text = "Folder Finder - " & My.Settings.BasePath

        'Get a list of the folders in the current parent
        Try
            aryFolders = IO.Directory.GetDirectories(My.Settings.BasePath, SearchPattern)
        Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is IO.DirectoryNotFoundException
            ' Search text holding a path separator or a character not allowed in paths matches no folder.
            aryFolders = Nothing
        End Try

        'Clear the listview
        Me.lvFolders.Items.Clear()

        'Add each value to the listview
        If aryFolders IsNot Nothing AndAlso aryFolders.Length > 0 Then
            For Each sFolder As String In aryFolders
                'NOTE: By default, given the method we are using, all of the folders will be serialized versions of the root here
                Me.lvFolders.Items.Add(sFolder.Substring(sFolder.LastIndexOf("\") + 1), 0)
            Next
        End If
    End Sub
#End Region

#Region " Listview Events "
    Private Sub lvFolders_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFolders.ItemActivate
        'Make sure we have a selected folder
        'NOTE: May be redundant given that it HAS to be selected for ItemActivate but better safe than sorry
        If Me.lvFolders.SelectedItems IsNot Nothing AndAlso Me.lvFolders.SelectedItems.Count > 0 Then
            ' The full path is rebuilt from BasePath plus the shown name, so item text must stay
            ' exactly the folder name. Starting a folder path opens it in the file explorer.
            Process.Start(IO.Path.Combine(My.Settings.BasePath, Me.lvFolders.SelectedItems(0).Text))
        End If
    End Sub
#End Region

#Region " Textbox Events "
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter arrives as Cr, and Ctrl+Enter arrives as Lf, so both open the folder.
        If e.KeyChar = ControlChars.Lf OrElse e.KeyChar = ControlChars.Cr Then
            'Open the first folder in the list
            If Me.lvFolders.Items.Count > 0 Then
                ' Opens the first listed item, not the selected one.
                Process.Start(IO.Path.Combine(My.Settings.BasePath, Me.lvFolders.Items(0).Text))
            End If
        End If
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If Me.txtSearch.Text.Trim.Length > 0 Then
            ' The text is wrapped as "*text*" so it matches anywhere in the folder name. For
            ' example, typing "rep" gives "*rep*", which finds "Reports" and "Prep". Any * or ?
            ' the user types also acts as a wildcard. A box holding only spaces counts as empty.
            Call PopulateFolders("*" & Me.txtSearch.Text & "*")
        Else
            'Show em all, the user has typed nothing in the box
            Call PopulateFolders()
        End If
    End Sub

#End Region

#Region " Folder Changing Tasks "
    Private Sub pbxChangeFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxChangeFolder.Click
        Call SelectFolder()
        ' The list is reloaded with the default "*" pattern, so every folder is shown even if the
        ' search box still holds text.
        Call PopulateFolders()
    End Sub
#End Region

    Private Sub pbxInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxInfo.Click
        Dim msgTxt As String
        Dim res As DialogResult

        'Build a message with the information about this program -- doesn't need to be fancier than this
        msgTxt = "---------------------------------" & vbCrLf
        msgTxt &= "About Folder Finder" & vbCrLf
        msgTxt &= "---------------------------------" & vbCrLf
        msgTxt &= "Used to help you quickly find a particular folder within a selected parent folder.  Requires Microsoft's" & vbCrLf
        msgTxt &= ".NET Framework version 2.0.  If you do not have the framework, you can get it here: " & vbCrLf
        msgTxt &= "    http://tinyurl.com/758p8" & vbCrLf & vbCrLf
        msgTxt &= "---------------------------------" & vbCrLf
        msgTxt &= "Usage" & vbCrLf
        msgTxt &= "---------------------------------" & vbCrLf
        msgTxt &= "1 - Place EXE anywhere you wish." & vbCrLf
        msgTxt &= "2 - The first time you run it, you must choose the base folder that contains all of the other folders." & vbCrLf
        msgTxt &= "    a - You can choose a new base folder anytime by clicking the icon of the folder with a pencil.  If you change " & vbCrLf
        msgTxt &= "        the folder, the new location will be used each time you run the program until you change it again." & vbCrLf
        msgTxt &= "3 - Start typing a portion of the folder name in the box.  It can be any part of the folder name." & vbCrLf
        msgTxt &= "4 - As you type the results list will filter based on what you have typed." & vbCrLf
        msgTxt &= "5 - You can double click on the folder you want as soon as you see it." & vbCrLf
        msgTxt &= "    a - If the folder you want is first in the list, pressing Enter in the textbox (where you are typing) will open it." & vbCrLf & vbCrLf
        msgTxt &= "---------------------------------" & vbCrLf
        msgTxt &= "Credits " & vbCrLf
        msgTxt &= "---------------------------------" & vbCrLf
        msgTxt &= "Some icons and images provided by:" & vbCrLf
        msgTxt &= " - Lee Marsh, Silk icon set 1.3, http://www.silkicons.example/lab/icons/silk/" & vbCrLf
        msgTxt &= " - Robin Hale, ColorCons icon set, http://www.colorcons.example" & vbCrLf & vbCrLf
        msgTxt &= "---------------------------------" & vbCrLf
        msgTxt &= "The Author" & vbCrLf
        msgTxt &= "---------------------------------" & vbCrLf
        msgTxt &= "This program was created by Dana Whitfield.  There are no warranties of any kind included with this product.  Use it at " & vbCrLf
        msgTxt &= "your own risk in any way you wish.  Dana can be contacted through the website (http://www.danawhitfield.example) with any " & vbCrLf
        msgTxt &= "comments or questions." & vbCrLf & vbCrLf
        msgTxt &= "Would you like to visit Dana's site now?" & vbCrLf

        'Show it in a message box
        res = MessageBox.Show(msgTxt, "About Folder Finder", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)

        ' The default button is No, so pressing Enter does not open the site.
        If res = Windows.Forms.DialogResult.Yes Then
            Process.Start("http://www.danawhitfield.example/")
        End If
    End Sub

End Class
