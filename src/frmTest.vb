' Loads an XML file into a document when the form is built, then on each test click runs the typed
' XPath expression against it and lists every matched node, one per line, as inner XML, outer XML
' or string value.
Option Explicit On
Option Strict On

''' <summary>
''' Test Bed Form
''' </summary>
Public Class frmTest
    Private doc As New Xml.XmlDocument

    Public Sub New(ByVal filePath As String)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            ' With no resolver, loading does not fetch external resources such as DTDs.
            Me.doc.XmlResolver = Nothing
            Me.doc.Load(filePath)
            Me.Text = "Testing - " & filePath
        Catch ex As Exception
            ' A load failure is only reported, so the form still opens and queries run against an
            ' empty document.
            MessageBox.Show(ex.Message, "Error Loading XML document")
        End Try
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Me.rtbResults.Text = String.Empty
        Dim nav As Xml.XPath.XPathNavigator = Me.doc.CreateNavigator()
        Dim buf As New System.Text.StringBuilder
        Try
            Dim iter As Xml.XPath.XPathNodeIterator = _
                nav.Select(Me.txtTestExpression.Text)
            While iter.MoveNext
                Dim current As Xml.XPath.XPathNavigator = iter.Current
                If Me.optInnerXml.Checked Then
                    buf.Append(current.InnerXml & Environment.NewLine)
                ElseIf Me.optOuterXml.Checked Then
                    buf.Append(current.OuterXml & Environment.NewLine)
                Else
                    buf.Append(current.Value & Environment.NewLine)
                End If
            End While
        Catch ex As Exception
            ' Output appended before the error is still shown below, since the buffer is written
            ' after the Try block.
            MessageBox.Show(ex.Message, "XPath Error")
        End Try
        Me.rtbResults.Text = buf.ToString
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub
End Class
