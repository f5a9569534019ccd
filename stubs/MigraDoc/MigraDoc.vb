' Stand-in for the MigraDoc document and PDF rendering library (MigraDoc.DocumentObjectModel, MigraDoc.Rendering):
' a thin layer under those names over MigraDocCore, which does the layout and writes the PDF.
Imports MD = MigraDocCore.DocumentObjectModel
Imports MigraDocCore.DocumentObjectModel.MigraDoc.DocumentObjectModel.Shapes

Namespace MigraDoc.DocumentObjectModel

    Public Enum ParagraphAlignment
        Left
        Center
        Right
        Justify
    End Enum

    Public Enum Orientation
        Portrait
        Landscape
    End Enum

    Partial Public Class Document
        ''' <summary>
        ''' The stub's Document holds a MigraDocCore document in Core, and every wrapper below
        ''' forwards to that object.
        ''' </summary>
        Public ReadOnly Core As New MD.Document()

        Public ReadOnly Property Styles As New StyleCollection(Me)

        Public Sub Add(section As Section)
            Core.Add(section.Core)
        End Sub
    End Class

    Partial Public Class StyleCollection
        Private ReadOnly Owner As Document

        Friend Sub New(owner As Document)
            Me.Owner = owner
        End Sub

        Default Public ReadOnly Property Item(name As String) As Style
            Get
                Dim s As MD.Style = Owner.Core.Styles(name)
                Return If(s Is Nothing, Nothing, New Style(s))
            End Get
        End Property
    End Class

    Partial Public Class Style
        Public ReadOnly Core As MD.Style

        Friend Sub New(core As MD.Style)
            Me.Core = core
        End Sub

        Public ReadOnly Property Font As MD.Font
            Get
                Return Core.Font
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat As ParagraphFormat
            Get
                Return New ParagraphFormat(Core.ParagraphFormat)
            End Get
        End Property
    End Class

    Partial Public Class ParagraphFormat
        Public ReadOnly Core As MD.ParagraphFormat

        Friend Sub New(core As MD.ParagraphFormat)
            Me.Core = core
        End Sub

        Public Property Alignment As ParagraphAlignment
            Get
                Return CType(CInt(Core.Alignment), ParagraphAlignment)
            End Get
            Set(value As ParagraphAlignment)
                Core.Alignment = CType(CInt(value), MD.ParagraphAlignment)
            End Set
        End Property
    End Class

    Partial Public Class Section
        Public ReadOnly Core As New MD.Section()

        Public ReadOnly Property PageSetup As New PageSetup(Core)

        Public Function AddParagraph(text As String, Optional style As String = Nothing) As MD.Paragraph
            Return If(style Is Nothing, Core.AddParagraph(text), Core.AddParagraph(text, style))
        End Function

        ''' <summary>
        ''' MigraDoc's Section.AddImage takes the file name itself. This stub instead installs an
        ''' ImageSharp-based ImageSource the first time none is set, then loads the file through
        ''' ImageSource.FromFile.
        ''' </summary>
        Public Function AddImage(fileName As String) As Shapes.Image
            If ImageSource.ImageSourceImpl Is Nothing Then
                ImageSource.ImageSourceImpl = New PdfSharpCore.Utils.ImageSharpImageSource(Of SixLabors.ImageSharp.PixelFormats.Rgba32)()
            End If
            Return New Shapes.Image(Core.AddImage(ImageSource.FromFile(fileName, 75)))
        End Function

        Public Function AddTable() As Tables.Table
            Return New Tables.Table(Core.AddTable())
        End Function
    End Class

    Partial Public Class PageSetup
        Private ReadOnly Section As MD.Section

        Friend Sub New(section As MD.Section)
            Me.Section = section
        End Sub

        Public Property Orientation As Orientation
            Get
                Return CType(CInt(Section.PageSetup.Orientation), Orientation)
            End Get
            Set(value As Orientation)
                Section.PageSetup.Orientation = CType(CInt(value), MD.Orientation)
            End Set
        End Property
    End Class

End Namespace

Namespace MigraDoc.DocumentObjectModel.Shapes

    Public Enum ShapePosition
        Undefined
        Left
        Right
        Center
        Top
        Bottom
        Inside
        Outside
    End Enum

    Partial Public Class Image
        Public ReadOnly Core As MD.Shapes.Image

        Friend Sub New(core As MD.Shapes.Image)
            Me.Core = core
        End Sub

        ''' <summary>
        ''' This is write-only here, unlike MigraDoc, where an image's Left can also be read back.
        ''' The enum name is parsed as MigraDocCore's LeftPosition.
        ''' </summary>
        Public WriteOnly Property Left As ShapePosition
            Set(value As ShapePosition)
                Core.Left = MD.Shapes.LeftPosition.Parse(value.ToString())
            End Set
        End Property
    End Class

End Namespace

Namespace MigraDoc.DocumentObjectModel.Tables

    Partial Public Class Table
        Public ReadOnly Core As MD.Tables.Table

        Friend Sub New(core As MD.Tables.Table)
            Me.Core = core
        End Sub

        Public ReadOnly Property Borders As MD.Borders
            Get
                Return Core.Borders
            End Get
        End Property

        Public Function AddColumn(width As Double) As MD.Tables.Column
            Return Core.AddColumn(MD.Unit.FromPoint(width))
        End Function

        Public Function AddRow() As MD.Tables.Row
            Return Core.AddRow()
        End Function

        Public ReadOnly Property Item(row As Integer, column As Integer) As MD.Tables.Cell
            Get
                Return Core(row, column)
            End Get
        End Property
    End Class

End Namespace

Namespace MigraDoc.Rendering

    Partial Public Class PdfDocumentRenderer
        Private ReadOnly Core As New MigraDocCore.Rendering.PdfDocumentRenderer(True)

        Public Property Document As MigraDoc.DocumentObjectModel.Document

        Public ReadOnly Property PdfDocument As PdfSharpCore.Pdf.PdfDocument
            Get
                Return Core.PdfDocument
            End Get
        End Property

        Public Sub RenderDocument()
            Core.Document = Document.Core
            Core.RenderDocument()
        End Sub
    End Class

End Namespace
