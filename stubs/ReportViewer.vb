' Stand-in for the report viewer (Microsoft.Reporting.WinForms), whose package is not served here.
' It renders no layout: it reads the report definition (RDL) that LocalReport names from the
' program's assembly, takes only the parameters that the report declares, and on RefreshReport
' shows the report's text runs as plain text, each =Parameters!name.Value replaced by its value.

Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly page As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .TabStop = False}

        Public ReadOnly Property LocalReport As New LocalReport

        Public Sub New()
            Controls.Add(page)
        End Sub

        Public Sub RefreshReport()
            page.Text = LocalReport.Render()
        End Sub
    End Class

    Public Class LocalReport
        Private ReadOnly values As New Dictionary(Of String, String)

        Public Property ReportEmbeddedResource As String

        Public Sub SetParameters(parameter As ReportParameter)
            Dim declared = From element In Definition().Descendants() Where element.Name.LocalName = "ReportParameter" Select element.Attribute("Name").Value
            If Not declared.Contains(parameter.Name) Then
                Throw New ArgumentException(String.Format("An attempt was made to set a report parameter '{0}' that is not defined in this report.", parameter.Name))
            End If
            values(parameter.Name) = parameter.Value
        End Sub

        Friend Function Render() As String
            Dim lines As New List(Of String)
            For Each element As XElement In Definition().Descendants()
                If element.Name.LocalName = "Value" AndAlso element.Parent.Name.LocalName = "TextRun" Then
                    ' Only a value that is exactly one parameter reference is replaced; any other
                    ' expression shows as its raw text, which the library would evaluate.
                    Dim reference As Match = Regex.Match(element.Value, "^=Parameters!(\w+)\.Value$")
                    If Not reference.Success Then
                        lines.Add(element.Value)
                    ElseIf values.ContainsKey(reference.Groups(1).Value) Then
                        lines.Add(values(reference.Groups(1).Value))
                    End If
                End If
            Next
            Return String.Join(Environment.NewLine, lines)
        End Function

        Private Function Definition() As XDocument
            Using report As IO.Stream = GetType(LocalReport).Assembly.GetManifestResourceStream(ReportEmbeddedResource)
                If report Is Nothing Then Throw New InvalidOperationException(String.Format("The report definition '{0}' is not embedded in the program.", ReportEmbeddedResource))
                Return XDocument.Load(report)
            End Using
        End Function
    End Class

    Public Class ReportParameter
        ''' <summary>
        ''' These are Friend and hold one value, where the library's ReportParameter exposes Name
        ''' and a Values collection publicly.
        ''' </summary>
        Friend ReadOnly Property Name As String
        Friend ReadOnly Property Value As String

        Public Sub New(name As String, value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

End Namespace
