Imports System.Xml
Imports System.Text

Public Class QCBindingsForm

    ''' <summary>
    ''' Base snapshot of the source object's XML. It is taken when SourceObjectData is assigned and
    ''' retaken by Set Base, so it lags behind later edits.
    ''' </summary>
    Private mOriginalXML As String
    Private mSourceObject As Object
    Public Property SourceObjectData() As Object
        Get
            Return mSourceObject
        End Get
        Set(ByVal value As Object)
            mSourceObject = value
            ' Reads back through the getter after assignment, so the snapshot is the new object's
            ' ToString text. Assigning Nothing throws here.
            mOriginalXML = SourceObjectData.ToString()
        End Set
    End Property

    ''' <summary>
    ''' DirectionTo True appends to the "To" tab, otherwise to the "From" tab. Each entry is
    ''' preceded by a newline, so the log starts with an empty line.
    ''' </summary>
    Public Sub AddLogEntry(ByVal newLogText As String, ByVal DirectionTo As Boolean)
        If (DirectionTo = True) Then
            Me.TextBoxBindingLogTo.Text &= vbNewLine & newLogText
            Me.TextBoxBindingLogTo.SelectionStart = Me.TextBoxBindingLogTo.Text.Length
            Me.TextBoxBindingLogTo.ScrollToCaret()
        Else
            Me.TextBoxBindingLogFrom.Text &= vbNewLine & newLogText
            Me.TextBoxBindingLogFrom.SelectionStart = Me.TextBoxBindingLogFrom.Text.Length
            Me.TextBoxBindingLogFrom.ScrollToCaret()
        End If

    End Sub

    Public Sub DisplayXml(ByVal xmltext As String, ByVal nodes As TreeNodeCollection)
        Dim doc As New XmlDocument()
        ' With no resolver, external resources such as DTDs referenced by the text are not fetched
        ' during parsing.
        doc.XmlResolver = Nothing
        doc.LoadXml(xmltext)
        DisplayXmlNode(doc, nodes)
    End Sub

    ''' <summary>
    ''' Element rendering, traced: &lt;a&gt;5&lt;/a&gt; becomes "a: &lt;5&gt;", and &lt;b/&gt;
    ''' becomes "b: &lt;NULL&gt;". Any other element gets a node under which each child recurses.
    ''' </summary>
    Public Sub DisplayXmlNode(ByVal xmlnode As XmlNode, ByVal nodes As TreeNodeCollection)

        Select Case xmlnode.NodeType
            Case XmlNodeType.Element

                Dim newnode As TreeNode = nodes.Add(xmlnode.Name)
                If xmlnode.ChildNodes.Count = 0 Then
                    newnode.Text = xmlnode.Name + ": <NULL>"
                    Return
                ElseIf xmlnode.ChildNodes.Count = 1 Then
                    If xmlnode.ChildNodes(0).NodeType = XmlNodeType.Text Then
                        newnode.Text = xmlnode.Name + ": <" + xmlnode.ChildNodes(0).Value + ">"
                        Return
                    Else
                        DisplayXmlNode(xmlnode.ChildNodes(0), newnode.Nodes)
                    End If
                Else
                    Dim xNode As XmlNode = xmlnode.FirstChild
                    While xNode IsNot Nothing
                        DisplayXmlNode(xNode, newnode.Nodes)
                        xNode = xNode.NextSibling
                    End While
                End If


            Case XmlNodeType.Text, XmlNodeType.CDATA
                Dim newnode As TreeNode = nodes.Add(xmlnode.Value)


            ' Non-element nodes such as the document itself add no tree node. Their children are
            ' placed at the caller's level, so the root element appears at the top.
            Case Else
                Dim xnode_else As XmlNode = xmlnode.FirstChild
                While xnode_else IsNot Nothing
                    DisplayXmlNode(xnode_else, nodes)
                    xnode_else = xnode_else.NextSibling
                End While
        End Select

    End Sub


    ''' <summary>
    ''' The tree is rebuilt from the live object on every entry, so it shows current data. Clearing
    ''' first prevents duplicate trees.
    ''' </summary>
    Private Sub TabPage3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        TreeView1.Nodes.Clear()
        TreeView1.Refresh()
        Dim xmltext As String = SourceObjectData.ToString()
        DisplayXml(xmltext, TreeView1.Nodes)
        TreeView1.ExpandAll()
    End Sub


    Private Sub QCBindingsForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide. Shutdown and owner-driven closes still dispose
        ' the form.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    Private Sub ButtonRefreshXMLDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefreshXMLDiff.Click
        Dim sb As New StringBuilder("", 10000) ' Building and evaluating an XML doc should be easy, but
        Dim settings As New XmlWriterSettings()
        settings.Indent = True
        Dim xmlWriter As XmlWriter = XmlWriter.Create(sb, settings)

        ' Both texts must parse as XML, or LoadXml throws.
        Dim originalDoc As New XmlDocument()
        originalDoc.XmlResolver = Nothing
        originalDoc.LoadXml(mOriginalXML)

        Dim currentDoc As New XmlDocument()
        currentDoc.XmlResolver = Nothing
        currentDoc.LoadXml(mSourceObject.ToString())

    End Sub

    Private Sub ButtonSetXmlBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetXmlBase.Click
        mOriginalXML = mSourceObject.ToString()
    End Sub
End Class
