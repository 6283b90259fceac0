' Lets the user pick an XML file, loads it into an XmlDocument and copies it node by node into the
' treeXml TreeView, then turns the selected tree node's path into text for the status bar and the
' clipboard. The open handler sets mFilePath and starts the recursive PushToTreeView walk. The
' selection and copy handlers read only the TreeView's FullPath and Tag, never the XmlDocument.
' The test button needs a file to have been chosen first.
Imports System.Xml

Public Class frmXmlPathfinder

    ''' <summary>
    ''' Holds the path last chosen in the open dialog, or String.Empty until then. It is set before
    ''' the load is attempted, and tspOpenTest_Click reads it.
    ''' </summary>
    Private mFilePath As String

    Public Sub New()
        InitializeComponent()
        mFilePath = String.Empty
    End Sub

    Private Sub tspExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tspExit.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Adds one tree node for currentNode under nodCollection, then recurses into its attributes
    ''' and then its children. So an element's attribute nodes come before its child nodes.
    ''' </summary>
    Private Sub PushToTreeView(ByVal currentNode As Xml.XmlNode, ByVal nodCollection As TreeNodeCollection)
        Try
            ' The node starts with the XML name as its text. Types not listed below, such as the
            ' document node itself, keep that name with no Tag, so the root shows as "#document".
            Dim newNode As TreeNode = nodCollection.Add(currentNode.Name)
            Select Case currentNode.NodeType
                Case Xml.XmlNodeType.Element
                    newNode.Text = currentNode.Name
                    newNode.Tag = "Element"
                    newNode.ImageIndex = 1
                Case Xml.XmlNodeType.Attribute
                    ' The "@" prefix is what the copy-path handlers look for to build an attribute
                    ' predicate.
                    newNode.Text = "@" & currentNode.Name
                    newNode.Tag = "Attribute"
                    newNode.ImageIndex = 2
                Case Xml.XmlNodeType.Text
                    newNode.Text = currentNode.Value
                    newNode.Tag = "Text"
                    newNode.ImageIndex = 3
                Case Xml.XmlNodeType.CDATA
                    newNode.Text = currentNode.Value
                    newNode.Tag = "CDATA"
                    newNode.ImageIndex = 4
                Case Xml.XmlNodeType.Comment
                    newNode.Text = currentNode.Value
                    newNode.Tag = "Comment"
                    newNode.ImageIndex = 5
                Case Xml.XmlNodeType.Entity
                    newNode.Text = currentNode.Value
                    newNode.Tag = "Entity"
                    newNode.ImageIndex = 6
                Case Xml.XmlNodeType.Notation
                    newNode.Text = currentNode.Value
                    newNode.Tag = "Notation"
                    newNode.ImageIndex = 7
            End Select

            'Attributes
            If Not currentNode.Attributes Is Nothing Then
                ' Attributes is Nothing for non-element nodes, so only elements take this branch.
                For Each attr As XmlAttribute In currentNode.Attributes
                    PushToTreeView(attr, newNode.Nodes)
                Next
            End If

            'Children
            If Not currentNode Is Nothing And currentNode.HasChildNodes Then
                ' An attribute's value is a child text node, so it appears as a Text node beneath
                ' the "@name" node.
                For Each nod As XmlNode In currentNode.ChildNodes
                    PushToTreeView(nod, newNode.Nodes)
                Next
            End If
        Catch ex As Exception
            ' An error is reported for this node only; nodes added so far stay in the tree, and
            ' the caller's loop carries on with the next sibling.
            MessageBox.Show(ex.Message, "Error Reading XML Document")
        End Try
    End Sub

    Private Sub tspOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tspOpen.Click
        Try
            openFileDialog1.Title = "Open XML File"
            openFileDialog1.Filter = "XML Files|*.xml"
            openFileDialog1.DefaultExt = "XML"
            ' Clearing FileName first means a cancelled dialog leaves it empty, which the check
            ' below treats as "nothing chosen", since the ShowDialog result is not used.
            openFileDialog1.FileName = ""
            openFileDialog1.ShowDialog()

            If openFileDialog1.FileName = "" Then
                Exit Sub
            End If
            mFilePath = openFileDialog1.FileName

            ' The old tree is cleared before loading, so a load failure leaves the tree empty.
            treeXml.Nodes.Clear()
            Me.Cursor = Cursors.WaitCursor

            Dim doc As New XmlDocument
            Try
                doc.Load(mFilePath)
                Me.Text = "XML Pathfinder - " & mFilePath
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show(ex.Message, "Error Opening XML File")
                Exit Sub
            End Try

            ' Passing the XmlDocument itself makes "#document" the single top tree node, with the
            ' XML content beneath it.
            PushToTreeView(doc, treeXml.Nodes)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Unable to Open Document")
        End Try
    End Sub

    Private Sub treeXml_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) _
        Handles treeXml.AfterSelect
        Try
            Dim nodPath As String = treeXml.SelectedNode.FullPath
            ' "#document" becomes "/". With a "/" separator, "#document/root/item" becomes
            ' "//root/item".
            nodPath = nodPath.Replace("#document", "/")
            statusPath.Text = "Selected Path: " & nodPath
            statusType.Text = "     Selected Type: " + treeXml.SelectedNode.Tag
        Catch
        End Try
    End Sub

    Private Sub copyTextToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles copyTextToClipboardToolStripMenuItem.Click
        If treeXml.SelectedNode Is Nothing Then
            Exit Sub
        End If
        Dim nodText As String = treeXml.SelectedNode.Text
        ' Passing True keeps the text on the clipboard after the application exits.
        Clipboard.SetDataObject(nodText, True)
    End Sub

    Private Sub copyFullPathToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles copyFullPathToolStripMenuItem.Click
        If treeXml.SelectedNode Is Nothing Then
            Exit Sub
        End If
        Try
            'Get path
            Dim nodPath As String = treeXml.SelectedNode.FullPath
            nodPath = nodPath.Replace("#document", "/")
            ' Builds an XPath-style predicate from the last "/@" in the path.
            Dim attrSlash As Integer = nodPath.LastIndexOf("/@")
            ' The "/" before "@" becomes "[". With no "/@", attrSlash is -1, Remove throws, and the
            ' Catch copies the plain path.
            If Not attrSlash = 0 Then
                nodPath = nodPath.Remove(attrSlash, 1)
                nodPath = nodPath.Insert(attrSlash, "[")
                ' This is measured on the unreplaced FullPath; less 8 it is an index in nodPath.
                Dim lastSlash As Integer = treeXml.SelectedNode.FullPath.LastIndexOf("/")
                ' For FullPath "#document/root/item/@id/5", nodPath is "//root/item[@id/5",
                ' attrSlash is 11 and lastSlash is 23. Since 23 - 8 = 15 is greater than 11, the
                ' value branch runs. For a selected "@id" node, lastSlash is 19 and 19 - 8 = 11,
                ' so the placeholder branch runs.
                If lastSlash - 8 <= attrSlash Then
                    'The attribute itself is selected, so a placeholder stands for its value
                    nodPath += "='KeyValueHere']"
                Else
                    ' In the example, the "/" at 15 becomes "='" and "']" is appended, giving
                    ' "//root/item[@id='5']".
                    nodPath = nodPath.Remove(lastSlash - 8, 1)
                    nodPath = nodPath.Insert(lastSlash - 8, "='")
                    nodPath += "']"
                End If
            End If

            Clipboard.SetDataObject(nodPath, True)
        Catch
            'Not a big deal if the following two lines don't happen
            Dim nodPath As String = treeXml.SelectedNode.FullPath
            nodPath = nodPath.Replace("#document", "/")
            Clipboard.SetDataObject(nodPath, True)
        End Try
    End Sub

    Private Sub copyFullPathAsIsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles copyFullPathAsIsToolStripMenuItem.Click
        Try
            ' This handler has no selection check; with nothing selected, the resulting exception
            ' is swallowed by the empty Catch and nothing is copied.
            Dim nodPath As String = treeXml.SelectedNode.FullPath
            nodPath = nodPath.Replace("#document", "/")
            Clipboard.SetDataObject(nodPath, True)
        Catch
        End Try
    End Sub

    Private Sub tspOpenTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tspOpenTest.Click
        ' An empty path means no file has been chosen yet; the test form receives only the path,
        ' not the loaded document.
        If Not mFilePath = String.Empty Then
            Dim testForm As New frmTest(mFilePath)
            testForm.Show()
        Else
            MessageBox.Show("Open an xml document prior to starting a test.", "Invalid File")
        End If
    End Sub

    Private Sub tspOpenHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tspOpenHelp.Click
        Dim help As New frmHelp
        help.Show()
    End Sub

End Class
