'*************************************************************************************************
'　Stand-in for the DataDynamics ActiveReports report engine (no registry serves it). It holds
'　only what RptSK0710_Out calls: the layout from its .rpx resource, sections, controls, fields,
'　events, groups, summaries and pages. It renders plain text: each page is a list of lines, one
'　line per printed section with visible text.
'*************************************************************************************************
Public Enum SummaryRunning
    None
    Group
    All
End Enum

Public Class Field
    Public Value As Object
End Class

Public Class FieldCollection
    Inherits Dictionary(Of String, Field)

    Public Overloads Sub Add(ByVal name As String)
        Me(name) = New Field
    End Sub
End Class

Public MustInherit Class ARControl
    Public Text As String
    Public Visible As Boolean = True
    Public Left As Single
    Public DataField As String
End Class

Public Class Label
    Inherits ARControl
End Class

Public Class Line
    Inherits ARControl
End Class

Public Class TextBox
    Inherits ARControl
    Public SummaryRunning As SummaryRunning
    Friend SummaryType As String
    Friend SummaryGroup As String
    Friend OutputFormat As String
    Friend Sum As Decimal
End Class

Public MustInherit Class Section
    Public Name As String
    Public Visible As Boolean = True
    Public BackColor As Color
    Public ReadOnly Controls As New List(Of ARControl)
    Friend Report As ActiveReport
    Public Event Format(ByVal sender As Object, ByVal e As EventArgs)

    Friend Sub OnFormat()
        RaiseEvent Format(Me, EventArgs.Empty)
    End Sub
End Class

Public Class ReportHeader
    Inherits Section
End Class

Public Class PageHeader
    Inherits Section
End Class

Public Class GroupHeader
    Inherits Section
    Public DataField As String
    Friend NewPage As Boolean
    Friend Repeat As Boolean
    Friend Active As Boolean
    Friend StartPage As Integer
End Class

Public Class Detail
    Inherits Section

    Public Sub AddBookmark(ByVal text As String)
        Report.Document.Bookmarks.Add((text, Report.Document.Pages.Count))
    End Sub
End Class

Public Class GroupFooter
    Inherits Section
End Class

Public Class PageFooter
    Inherits Section
End Class

Public Class ReportFooter
    Inherits Section
End Class

Namespace Document
    Public Class Document
        Public ReadOnly Pages As New List(Of List(Of String))
        Public ReadOnly Bookmarks As New List(Of (Text As String, Page As Integer))
    End Class
End Namespace

Public Class ActiveReport
    Public Event DataInitialize(ByVal sender As Object, ByVal e As EventArgs)
    Public Event FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs)
    Public ReadOnly Fields As New FieldCollection
    Public ReadOnly Document As New Global.DataDynamics.ActiveReports.Document.Document
    Private ReadOnly mSections As New List(Of Section)
    Private ReadOnly mSummaries As New List(Of TextBox)
    Private mLinesPerPage As Integer

    Public Class FetchEventArgs
        Inherits EventArgs
        Public EOF As Boolean
    End Class

    Public ReadOnly Property Sections(ByVal name As String) As Section
        Get
            Return mSections.Find(Function(s) s.Name = name)
        End Get
    End Property

    ' The layout is this stand-in's own XML: a Report element (LinesPerPage) holding one element
    ' a section, named by its type, each holding its controls in index order.
    Public Sub LoadLayout(ByVal type As Type, ByVal resourceName As String)
        Dim layout = XDocument.Load(type.Assembly.GetManifestResourceStream(resourceName)).Root
        mLinesPerPage = CInt(layout.@LinesPerPage)
        For Each xs In layout.Elements
            Dim s As Section = Create(xs)
            s.Name = xs.@Name
            s.Report = Me
            If TypeOf s Is GroupHeader Then
                With CType(s, GroupHeader)
                    .DataField = xs.@DataField
                    .NewPage = xs.@NewPage = "Before"
                    .Repeat = xs.@RepeatStyle = "OnPage"
                End With
            End If
            For Each xc In xs.Elements
                Dim c As ARControl = Create(xc)
                c.Text = xc.@Text
                c.DataField = xc.@DataField
                c.Visible = xc.@Visible <> "False"
                If xc.@SummaryType IsNot Nothing Then
                    With CType(c, TextBox)
                        .SummaryType = xc.@SummaryType
                        .SummaryGroup = xc.@SummaryGroup
                        .SummaryRunning = If(xc.@SummaryRunning = "All", SummaryRunning.All, SummaryRunning.Group)
                        .OutputFormat = xc.@OutputFormat
                    End With
                    mSummaries.Add(c)
                End If
                s.Controls.Add(c)
            Next
            mSections.Add(s)
        Next
    End Sub

    Private Shared Function Create(ByVal x As XElement) As Object
        Return Activator.CreateInstance(GetType(Section).Assembly.GetType(GetType(Section).Namespace & "." & x.Name.LocalName))
    End Function

    ' Raises DataInitialize once, then FetchData until EOF. Each record closes the groups whose
    ' key changed (and all inside them), footers inner first, then opens them again, outer first,
    ' then prints Detail; the remaining footers close the report.
    Public Sub Run()
        Dim headers = mSections.OfType(Of GroupHeader).ToList
        Dim footers = mSections.OfType(Of GroupFooter).Reverse.ToList
        Dim detail = mSections.OfType(Of Detail).First
        Dim keys(headers.Count - 1) As Object
        Dim first As Boolean = True

        Document.Pages.Add(New List(Of String))
        RaiseEvent DataInitialize(Me, EventArgs.Empty)
        Do
            Dim e As New FetchEventArgs
            RaiseEvent FetchData(Me, e)
            If e.EOF Then Exit Do

            Dim brk As Integer = headers.Count
            For k = headers.Count - 1 To 0 Step -1
                Dim value = FieldValue(headers(k).DataField)
                If first OrElse Not Equals(value, keys(k)) Then brk = k
                keys(k) = value
            Next
            If Not first Then
                For k = headers.Count - 1 To brk Step -1
                    PrintSection(footers(k))
                Next
            End If
            For k = brk To headers.Count - 1
                headers(k).Active = False
            Next
            For k = brk To headers.Count - 1
                StartGroup(headers(k))
            Next
            PrintSection(detail)
            ' Only SubTotal summaries accumulate, always as a plain sum of the field.
            ' ActiveReports also offers other summary types and functions, such as counting or
            ' averaging, which this stub ignores.
            For Each t In mSummaries.Where(Function(x) x.SummaryType = "SubTotal")
                t.Sum += CDec(FieldValue(t.DataField))
            Next
            first = False
        Loop
        If Not first Then
            For k = headers.Count - 1 To 0 Step -1
                PrintSection(footers(k))
            Next
        End If
    End Sub

    Private Function FieldValue(ByVal name As String) As Object
        Dim f As Field = Nothing
        If name <> "" AndAlso Fields.TryGetValue(name, f) Then Return f.Value
        Return Nothing
    End Function

    Private Sub StartGroup(ByVal header As GroupHeader)
        If header.NewPage AndAlso Document.Pages.Last.Count > 0 Then NewPage()
        header.StartPage = Document.Pages.Count
        For Each t In mSummaries.Where(Function(x) x.SummaryGroup = header.Name)
            t.Sum = 0
        Next
        PrintSection(header)
        header.Active = True
    End Sub

    Private Sub NewPage()
        Document.Pages.Add(New List(Of String))
        For Each h In mSections.OfType(Of GroupHeader).Where(Function(x) x.Active AndAlso x.Repeat)
            PrintSection(h, True)
        Next
    End Sub

    ' Binds the controls to their fields and summaries, raises Format, then renders the section.
    ' A header repeated on a new page keeps its group's values: the fields may hold the next group's.
    Private Sub PrintSection(ByVal s As Section, Optional ByVal repeat As Boolean = False)
        ' Pages break after a fixed number of text lines taken from the layout, not by section
        ' height as in ActiveReports.
        If s.Visible AndAlso s.Controls.Count > 0 AndAlso Document.Pages.Last.Count >= mLinesPerPage Then NewPage()
        For Each c In s.Controls
            Dim t = TryCast(c, TextBox)
            If t IsNot Nothing AndAlso t.SummaryType = "SubTotal" Then
                c.Text = Format(t.Sum, t.OutputFormat)
            ElseIf t IsNot Nothing AndAlso t.SummaryType = "PageCount" Then
                Dim start = If(t.SummaryRunning = SummaryRunning.All, 1, CType(Sections(t.SummaryGroup), GroupHeader).StartPage)
                c.Text = CStr(Document.Pages.Count - start + 1)
            ElseIf c.DataField <> "" AndAlso Not repeat Then
                c.Text = CStr(FieldValue(c.DataField))
            End If
        Next
        s.OnFormat()

        Dim texts = s.Controls.Where(Function(c) c.Visible AndAlso c.Text <> "").Select(Function(c) c.Text).ToList
        If Not s.Visible OrElse texts.Count = 0 Then Return
        Dim line = String.Join(" | ", texts)
        If Not s.BackColor.IsEmpty Then line = "[" & s.BackColor.Name & "] " & line
        Document.Pages.Last.Add(line)
    End Sub
End Class
