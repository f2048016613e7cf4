' Stand-in for DevExpress.XtraReports (.UI, .Localization): a report of bands holding label controls bound
' to data fields; its layout is saved and loaded as one plain XML format of this stand-in's own; CreateDocument
' renders the bands into a PrintingSystem's pages, the detail band once per data row.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports

    Public Enum ScriptLanguage
        CSharp
        VisualBasic
        JScript
    End Enum

    <AttributeUsage(AttributeTargets.Class)>
    Public Class DefaultBindablePropertyAttribute
        Inherits Attribute
        Public ReadOnly Property Name As String
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraReports.Localization

    Public Enum ReportStringId
        CatData
    End Enum

    Public Class SRCategoryAttribute
        Inherits CategoryAttribute
        Public Sub New(id As ReportStringId)
            MyBase.New(If(id = ReportStringId.CatData, "Data", id.ToString()))
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraReports.UI

    ''' <summary>Binds a control's property (Text) to a data field.</summary>
    Public Class XRBinding
        Public Property PropertyName As String
        Public Property DataMember As String
        Public Property FormatString As String
        Public Sub New(propertyName As String, dataSource As Object, dataMember As String)
            Me.New(propertyName, dataSource, dataMember, "")
        End Sub
        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formatString As String)
            ' The dataSource argument is discarded and the stub has no DataSource property,
            ' whereas DevExpress's XRBinding keeps it as its DataSource.
            Me.PropertyName = propertyName : Me.DataMember = dataMember : Me.FormatString = formatString
        End Sub
        Public Overrides Function ToString() As String
            Return PropertyName & " = " & DataMember
        End Function
    End Class

    Public Class XRBindingCollection
        Inherits List(Of XRBinding)
        Public Overloads Function Add(propertyName As String, dataSource As Object, dataMember As String) As XRBinding
            Dim b As New XRBinding(propertyName, dataSource, dataMember)
            Add(b)
            Return b
        End Function
        Default Public Overloads ReadOnly Property Item(propertyName As String) As XRBinding
            Get
                Return Find(Function(b) b.PropertyName = propertyName)
            End Get
        End Property
    End Class

    ''' <summary>A report control: position and size in 1/100 inch, text, font, colours, bindings.</summary>
    Public Class XRControl
        Inherits Component
        Public Property Name As String = ""
        Public Overridable Property Text As String = ""
        Public Property LeftF As Single
        Public Property TopF As Single
        Public Property WidthF As Single = 100
        Public Property HeightF As Single = 23
        ''' <summary>
        ''' In this stub Font stays Nothing until set, and rendering then falls back to the report's
        ''' font only; DevExpress's XRControl.Font returns the font inherited from the parent
        ''' control when none is set.
        ''' </summary>
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
        Public Property TextAlignment As TextAlignment = TextAlignment.TopLeft
        Public Property Padding As PaddingInfo
        <Browsable(False)> Public ReadOnly Property DataBindings As New XRBindingCollection
        <Browsable(False)> Public ReadOnly Property Controls As New XRControlCollection

        <Browsable(False)> Public Property LocationF As PointF
            Get
                Return New PointF(LeftF, TopF)
            End Get
            Set(value As PointF)
                LeftF = value.X : TopF = value.Y
            End Set
        End Property

        <Browsable(False)> Public Property SizeF As SizeF
            Get
                Return New SizeF(WidthF, HeightF)
            End Get
            Set(value As SizeF)
                WidthF = value.Width : HeightF = value.Height
            End Set
        End Property

        ''' <summary>The field bound to Text, or "".</summary>
        <Category("Data")> Public Property DataField As String
            Get
                Dim b As XRBinding = DataBindings("Text")
                Return If(b Is Nothing, "", b.DataMember)
            End Get
            Set(value As String)
                DataBindings.RemoveAll(Function(b) b.PropertyName = "Text")
                If Not String.IsNullOrEmpty(value) Then DataBindings.Add("Text", Nothing, value)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class XRControlCollection
        Inherits List(Of XRControl)
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public MustInherit Class Band
        Inherits XRControl
        Public Sub New()
            HeightF = 100
            WidthF = 0
        End Sub
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    Public Class ReportHeaderBand
        Inherits Band
    End Class

    Public Class BandCollection
        Inherits List(Of Band)
        ''' <summary>The first band of type T, or Nothing.</summary>
        Friend Function OfKind(Of T As Band)() As T
            Return OfType(Of T)().FirstOrDefault()
        End Function
    End Class

    Public Class XtraReportDesignerOptions
        Public Property ShowDesignerHints As Boolean
    End Class

    ''' <summary>A report: its bands, its data, its page setup; layout save/load and rendering.</summary>
    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Private _ps As PrintingSystem
        Public Property Name As String = ""
        Public Property DisplayName As String = ""
        Public Property Font As Font = New Font("Tahoma", 9)
        Public Property ScriptLanguage As ScriptLanguage
        Public Property Version As String = ""
        Public Property DrawGrid As Boolean
        Public Property SnapToGrid As Boolean
        Public Property Landscape As Boolean
        Public ReadOnly Property Margins As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        Public ReadOnly Property DesignerOptions As New XtraReportDesignerOptions
        Public ReadOnly Property Bands As New BandCollection
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property DataAdapter As Object

        ''' <summary>The pages CreateDocument builds.</summary>
        Public ReadOnly Property PrintingSystem As PrintingSystem
            Get
                If _ps Is Nothing Then _ps = New PrintingSystem()
                Return _ps
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>The rows of DataSource: a DataTable, a DataView or a DataSet's DataMember (or first) table.</summary>
        Friend Function DataTable() As DataTable
            If TypeOf DataSource Is DataTable Then Return CType(DataSource, DataTable)
            If TypeOf DataSource Is DataView Then Return CType(DataSource, DataView).ToTable()
            Dim ds As DataSet = TryCast(DataSource, DataSet)
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then Return If(ds.Tables(DataMember), ds.Tables(0))
            Return Nothing
        End Function

        Private Shared Function BandOrder(b As Band) As Integer
            Return If(TypeOf b Is ReportHeaderBand, 0, If(TypeOf b Is DetailBand, 1, 2))
        End Function

        ''' <summary>The text a control shows for row (its bound field, formatted) or its own Text.</summary>
        Friend Shared Function ControlText(c As XRControl, row As DataRow) As String
            Dim b As XRBinding = c.DataBindings("Text")
            If b Is Nothing OrElse row Is Nothing Then Return c.Text
            Dim field As String = b.DataMember
            If Not row.Table.Columns.Contains(field) AndAlso field.Contains(".") Then field = field.Substring(field.LastIndexOf("."c) + 1)
            If Not row.Table.Columns.Contains(field) Then Return ""
            Dim v As Object = row(field)
            If IsDBNull(v) Then Return ""
            Return If(String.IsNullOrEmpty(b.FormatString), Convert.ToString(v), String.Format(b.FormatString, v))
        End Function

        Private Function BandBricks(band As Band, row As DataRow) As List(Of Brick)
            Dim list As New List(Of Brick)
            For Each c As XRControl In band.Controls
                Dim a As String = c.TextAlignment.ToString()
                list.Add(New TextBrick With {.Rect = New RectangleF(c.LeftF, c.TopF, c.WidthF, c.HeightF), .Text = ControlText(c, row),
                    .Font = If(c.Font, Font), .ForeColor = c.ForeColor, .BackColor = c.BackColor,
                    .HorzAlignment = If(a.EndsWith("Center"), DevExpress.Utils.HorzAlignment.Center, If(a.EndsWith("Right"), DevExpress.Utils.HorzAlignment.Far, DevExpress.Utils.HorzAlignment.Near)),
                    .VertAlignment = If(a.StartsWith("Middle"), DevExpress.Utils.VertAlignment.Center, If(a.StartsWith("Bottom"), DevExpress.Utils.VertAlignment.Bottom, DevExpress.Utils.VertAlignment.Top))})
            Next
            Return list
        End Function

        ''' <summary>Renders the report into PrintingSystem: the report header once, the detail band once
        ''' per data row (once when there is no data; never while it holds no control), the margin bands on every page.</summary>
        Public Sub CreateDocument()
            Dim top As TopMarginBand = Bands.OfKind(Of TopMarginBand)()
            Dim bottom As BottomMarginBand = Bands.OfKind(Of BottomMarginBand)()
            If top IsNot Nothing Then Margins.Top = CInt(top.HeightF)
            If bottom IsNot Nothing Then Margins.Bottom = CInt(bottom.HeightF)
            Dim ps As PrintingSystem = PrintingSystem
            ps.Begin(Landscape, Margins)
            Dim dt As DataTable = DataTable()
            Dim rows As New List(Of DataRow)
            If dt IsNot Nothing Then rows.AddRange(dt.Rows.Cast(Of DataRow)())
            Dim first As DataRow = rows.FirstOrDefault()
            For Each band As Band In Bands.OrderBy(Function(b) BandOrder(b))
                If TypeOf band Is TopMarginBand Then
                    ps.EachPage.AddRange(BandBricks(band, first).Select(Function(b) b.Moved(ps.Margins.Left, 0)))
                ElseIf TypeOf band Is BottomMarginBand Then
                    ps.EachPage.AddRange(BandBricks(band, first).Select(Function(b) b.Moved(ps.Margins.Left, ps.PageSize.Height - ps.Margins.Bottom)))
                ElseIf TypeOf band Is DetailBand AndAlso (dt IsNot Nothing OrElse band.Controls.Count = 0) Then
                    For Each row As DataRow In If(band.Controls.Count = 0, New List(Of DataRow), rows)
                        ps.AddBlock(BandBricks(band, row), band.HeightF)
                    Next
                Else
                    ps.AddBlock(BandBricks(band, first), band.HeightF)
                End If
            Next
            ps.Finish(Nothing)
        End Sub

        Public Sub ShowPreview()
            CreateDocument()
            PrintingSystem.ShowPreviewWindow()
        End Sub

        ''' <summary>
        ''' In this stub a print dialog opens first and nothing prints unless it returns OK;
        ''' DevExpress's XtraReport.Print sends the report to the default printer without a dialog.
        ''' </summary>
        Public Sub Print()
            CreateDocument()
            PrintingSystem.PrintDlg()
        End Sub

#Region "Layout"
        ' <XtraReport Type= Name= DisplayName= Landscape= DataMember= Font=>
        '   <Band Type= Name= HeightF=> <Control Type= Name= Text= LeftF= TopF= WidthF= HeightF= Font= ForeColor= BackColor= TextAlignment= Field= Format=/> </Band>
        ' </XtraReport>

        Public Sub SaveLayout(fileName As String)
            Using fs As New FileStream(fileName, FileMode.Create)
                SaveLayout(fs)
            End Using
        End Sub

        Public Sub SaveLayout(stream As Stream)
            Using w As XmlWriter = XmlWriter.Create(stream, New XmlWriterSettings With {.Indent = True, .CloseOutput = False})
                w.WriteStartElement("XtraReport")
                w.WriteAttributeString("Type", Me.GetType().FullName & ", " & Me.GetType().Assembly.GetName().Name)
                w.WriteAttributeString("Name", Name)
                w.WriteAttributeString("DisplayName", DisplayName)
                w.WriteAttributeString("Landscape", Landscape.ToString())
                w.WriteAttributeString("DataMember", DataMember)
                w.WriteAttributeString("Font", FontText(Font))
                For Each band As Band In Bands
                    w.WriteStartElement("Band")
                    w.WriteAttributeString("Type", band.GetType().Name)
                    w.WriteAttributeString("Name", band.Name)
                    w.WriteAttributeString("HeightF", band.HeightF.ToString(Globalization.CultureInfo.InvariantCulture))
                    For Each c As XRControl In band.Controls
                        w.WriteStartElement("Control")
                        w.WriteAttributeString("Type", c.GetType().FullName & ", " & c.GetType().Assembly.GetName().Name)
                        w.WriteAttributeString("Name", c.Name)
                        w.WriteAttributeString("Text", c.Text)
                        For Each p As String In {"LeftF", "TopF", "WidthF", "HeightF"}
                            w.WriteAttributeString(p, CSng(CallByName(c, p, CallType.Get)).ToString(Globalization.CultureInfo.InvariantCulture))
                        Next
                        If c.Font IsNot Nothing Then w.WriteAttributeString("Font", FontText(c.Font))
                        w.WriteAttributeString("ForeColor", ColorTranslator.ToHtml(c.ForeColor))
                        w.WriteAttributeString("BackColor", If(c.BackColor.A = 0, "", ColorTranslator.ToHtml(c.BackColor)))
                        w.WriteAttributeString("TextAlignment", c.TextAlignment.ToString())
                        Dim b As XRBinding = c.DataBindings("Text")
                        If b IsNot Nothing Then
                            w.WriteAttributeString("Field", b.DataMember)
                            w.WriteAttributeString("Format", b.FormatString)
                        End If
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        ''' <summary>"Tahoma, 9pt, style=Bold": the font as the code named it (not its substitute).</summary>
        Private Shared Function FontText(f As Font) As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}, {1}pt{2}", If(f.OriginalFontName, f.Name), f.SizeInPoints,
                                 If(f.Style = FontStyle.Regular, "", ", style=" & f.Style.ToString()))
        End Function

        Public Sub LoadLayout(fileName As String)
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                LoadLayout(fs)
            End Using
        End Sub

        ''' <summary>Replaces bands and controls with the saved ones; a band of the same name is kept (its
        ''' controls replaced).</summary>
        Public Sub LoadLayout(stream As Stream)
            Dim doc As New XmlDocument()
            doc.Load(stream)
            Dim root As XmlElement = doc.DocumentElement
            Dim fc As New FontConverter()
            Dim inv = Globalization.CultureInfo.InvariantCulture
            Name = root.GetAttribute("Name")
            DisplayName = root.GetAttribute("DisplayName")
            Landscape = root.GetAttribute("Landscape") = "True"
            DataMember = root.GetAttribute("DataMember")
            If root.GetAttribute("Font") <> "" Then Font = CType(fc.ConvertFromInvariantString(root.GetAttribute("Font")), Font)
            Dim old As New List(Of Band)(Bands)
            Bands.Clear()
            For Each be As XmlElement In root.SelectNodes("Band")
                Dim band As Band = old.Find(Function(b) b.Name = be.GetAttribute("Name") AndAlso b.GetType().Name = be.GetAttribute("Type"))
                If band Is Nothing Then band = CType(Activator.CreateInstance(GetType(Band).Assembly.GetType(GetType(Band).Namespace & "." & be.GetAttribute("Type"))), Band)
                band.Name = be.GetAttribute("Name")
                band.HeightF = Single.Parse(be.GetAttribute("HeightF"), inv)
                band.Controls.Clear()
                For Each ce As XmlElement In be.SelectNodes("Control")
                    Dim t As Type = Type.GetType(ce.GetAttribute("Type"))
                    Dim c As XRControl = If(t Is Nothing, New XRLabel(), CType(Activator.CreateInstance(t), XRControl))
                    c.Name = ce.GetAttribute("Name")
                    c.Text = ce.GetAttribute("Text")
                    If ce.GetAttribute("Field") <> "" Then c.DataBindings.Add(New XRBinding("Text", Nothing, ce.GetAttribute("Field"), ce.GetAttribute("Format")))
                    c.LeftF = Single.Parse(ce.GetAttribute("LeftF"), inv) : c.TopF = Single.Parse(ce.GetAttribute("TopF"), inv)
                    c.WidthF = Single.Parse(ce.GetAttribute("WidthF"), inv) : c.HeightF = Single.Parse(ce.GetAttribute("HeightF"), inv)
                    If ce.GetAttribute("Font") <> "" Then c.Font = CType(fc.ConvertFromInvariantString(ce.GetAttribute("Font")), Font)
                    c.ForeColor = ColorTranslator.FromHtml(ce.GetAttribute("ForeColor"))
                    If ce.GetAttribute("BackColor") <> "" Then c.BackColor = ColorTranslator.FromHtml(ce.GetAttribute("BackColor"))
                    c.TextAlignment = CType([Enum].Parse(GetType(TextAlignment), ce.GetAttribute("TextAlignment")), TextAlignment)
                    band.Controls.Add(c)
                Next
                Bands.Add(band)
            Next
        End Sub

        ''' <summary>A report of the saved class (a plain XtraReport when that class is not loaded) with
        ''' the saved layout.</summary>
        Public Shared Function FromStream(stream As Stream, loadState As Boolean) As XtraReport
            Dim start As Long = stream.Position
            If stream.Length = start Then Return Nothing ' no layout (the sample report's empty oleReport): the caller builds one
            Dim doc As New XmlDocument()
            doc.Load(stream)
            stream.Position = start
            Dim typeName As String = doc.DocumentElement.GetAttribute("Type")
            Dim t As Type = Type.GetType(typeName)
            If t Is Nothing Then
                For Each asm As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
                    t = asm.GetType(typeName.Split(","c)(0))
                    If t IsNot Nothing Then Exit For
                Next
            End If
            Dim r As XtraReport = If(t IsNot Nothing AndAlso GetType(XtraReport).IsAssignableFrom(t), CType(Activator.CreateInstance(t), XtraReport), New XtraReport())
            r.LoadLayout(stream)
            Return r
        End Function
#End Region
    End Class

    ''' <summary>Holds the report a designer opens.</summary>
    Public Class ReportDesignTool
        Public ReadOnly Property Report As XtraReport
        Public Sub New(report As XtraReport)
            Me.Report = report
        End Sub
    End Class

End Namespace
