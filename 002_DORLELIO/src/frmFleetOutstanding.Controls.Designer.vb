Partial Class frmFleetOutstanding
    Inherits System.Windows.Forms.Form

    '注記: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFleetOutstanding))
        Dim namedstyle51 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-15")
        Dim generalcelltype51 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle52 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-16")
        Dim complexborder34 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim generalcelltype52 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle53 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-17")
        Dim complexborder35 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim generalcelltype53 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle54 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-18")
        Dim complexborder36 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim generalcelltype54 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle55 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-19")
        Dim complexborder37 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim generalcelltype55 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle56 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-20")
        Dim complexborder38 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim generalcelltype56 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle57 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-21")
        Dim generalcelltype57 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle58 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-22")
        Dim generalcelltype58 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle59 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-23")
        Dim generalcelltype59 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle60 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-24")
        Dim complexborder39 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype60 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle61 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-25")
        Dim complexborder40 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype61 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle62 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-26")
        Dim complexborder41 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype62 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle63 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-27")
        Dim complexborder42 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype63 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle64 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-28")
        Dim generalcelltype64 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-29")
        Dim complexborder43 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype65 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle66 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-30")
        Dim complexborder44 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype66 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle67 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-31")
        Dim complexborder45 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype67 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle68 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-32")
        Dim complexborder46 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim generalcelltype68 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle69 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-33")
        Dim complexborder47 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype69 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle70 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-34")
        Dim complexborder48 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype70 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle71 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-35")
        Dim complexborder49 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype71 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle72 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-36")
        Dim complexborder50 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype72 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle73 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-37")
        Dim generalcelltype73 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle74 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-38")
        Dim complexborder51 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.MediumResize, System.Drawing.Color.Black))
        Dim generalcelltype74 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle75 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-15-Each Ship's")
        Dim generalcelltype75 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle76 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-15-Fleet's Monthly")
        Dim generalcelltype76 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim namedstyle77 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim columnheaderrenderer2 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim namedstyle78 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim rowheaderrenderer2 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim namedstyle79 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim cornerrenderer2 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer()
        Dim namedstyle80 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim generalcelltype77 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim legendarea5 As FarPoint.Win.Chart.LegendArea = New FarPoint.Win.Chart.LegendArea()
        Dim yplotarea1 As FarPoint.Win.Chart.YPlotArea = New FarPoint.Win.Chart.YPlotArea()
        Dim wall4 As FarPoint.Win.Chart.Wall = New FarPoint.Win.Chart.Wall()
        Dim wall5 As FarPoint.Win.Chart.Wall = New FarPoint.Win.Chart.Wall()
        Dim directionallight1 As FarPoint.Win.Chart.DirectionalLight = New FarPoint.Win.Chart.DirectionalLight()
        Dim lineseries1 As FarPoint.Win.Chart.LineSeries = New FarPoint.Win.Chart.LineSeries()
        Dim lineseries2 As FarPoint.Win.Chart.LineSeries = New FarPoint.Win.Chart.LineSeries()
        Dim lineseries3 As FarPoint.Win.Chart.LineSeries = New FarPoint.Win.Chart.LineSeries()
        Dim lineseries4 As FarPoint.Win.Chart.LineSeries = New FarPoint.Win.Chart.LineSeries()
        Dim lineseries5 As FarPoint.Win.Chart.LineSeries = New FarPoint.Win.Chart.LineSeries()
        Dim lineseries6 As FarPoint.Win.Chart.LineSeries = New FarPoint.Win.Chart.LineSeries()
        Dim wall6 As FarPoint.Win.Chart.Wall = New FarPoint.Win.Chart.Wall()
        Dim indexaxis1 As FarPoint.Win.Chart.IndexAxis = New FarPoint.Win.Chart.IndexAxis()
        Dim generalformatter1 As FarPoint.Win.Spread.Model.GeneralFormatter = New FarPoint.Win.Spread.Model.GeneralFormatter("yyyy/MM", True, True)
        Dim valueaxis1 As FarPoint.Win.Chart.ValueAxis = New FarPoint.Win.Chart.ValueAxis()
        Dim indexaxis2 As FarPoint.Win.Chart.IndexAxis = New FarPoint.Win.Chart.IndexAxis()
        namedstyle51.CellType = generalcelltype51
        namedstyle51.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle51.Locked = True
        namedstyle51.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle51.Renderer = generalcelltype51
        namedstyle51.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle52.Border = complexborder34
        generalcelltype52.FormatString = "0%"
        namedstyle52.CellType = generalcelltype52
        namedstyle52.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle52.Locked = True
        namedstyle52.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle52.Renderer = generalcelltype52
        namedstyle52.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle53.Border = complexborder35
        generalcelltype53.FormatString = "#,##0;-#,##0"
        generalcelltype53.NegativeRed = True
        namedstyle53.CellType = generalcelltype53
        namedstyle53.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle53.Locked = True
        namedstyle53.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle53.Renderer = generalcelltype53
        namedstyle53.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle54.Border = complexborder36
        generalcelltype54.FormatString = "#,##0.00"
        generalcelltype54.NegativeRed = True
        namedstyle54.CellType = generalcelltype54
        namedstyle54.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle54.Locked = True
        namedstyle54.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle54.Renderer = generalcelltype54
        namedstyle54.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle55.Border = complexborder37
        generalcelltype55.FormatString = "C"
        generalcelltype55.NegativeRed = True
        namedstyle55.CellType = generalcelltype55
        namedstyle55.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle55.Locked = True
        namedstyle55.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle55.Renderer = generalcelltype55
        namedstyle55.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle56.Border = complexborder38
        generalcelltype56.FormatString = "C"
        generalcelltype56.NegativeRed = True
        namedstyle56.CellType = generalcelltype56
        namedstyle56.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle56.Locked = True
        namedstyle56.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle56.Renderer = generalcelltype56
        namedstyle56.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle57.CellType = generalcelltype57
        namedstyle57.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        namedstyle57.Locked = True
        namedstyle57.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle57.Renderer = generalcelltype57
        namedstyle57.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle58.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle58.CellType = generalcelltype58
        namedstyle58.Font = New System.Drawing.Font("Arial", 11.0!)
        namedstyle58.Locked = True
        namedstyle58.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle58.Renderer = generalcelltype58
        namedstyle58.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle59.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle59.CellType = generalcelltype59
        namedstyle59.Font = New System.Drawing.Font("Arial", 10.0!)
        namedstyle59.Locked = True
        namedstyle59.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle59.Renderer = generalcelltype59
        namedstyle59.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle60.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle60.Border = complexborder39
        namedstyle60.CellType = generalcelltype60
        namedstyle60.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle60.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle60.Locked = True
        namedstyle60.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle60.Renderer = generalcelltype60
        namedstyle60.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle61.Border = complexborder40
        namedstyle61.CellType = generalcelltype61
        namedstyle61.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle61.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle61.Locked = True
        namedstyle61.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle61.Renderer = generalcelltype61
        namedstyle61.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle62.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle62.Border = complexborder41
        namedstyle62.CellType = generalcelltype62
        namedstyle62.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle62.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle62.Locked = True
        namedstyle62.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle62.Renderer = generalcelltype62
        namedstyle62.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle63.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle63.Border = complexborder42
        namedstyle63.CellType = generalcelltype63
        namedstyle63.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle63.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle63.Locked = True
        namedstyle63.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle63.Renderer = generalcelltype63
        namedstyle63.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        namedstyle64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle64.CellType = generalcelltype64
        namedstyle64.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        namedstyle64.Locked = True
        namedstyle64.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle64.Renderer = generalcelltype64
        namedstyle64.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle65.Border = complexborder43
        generalcelltype65.FormatString = "N"
        namedstyle65.CellType = generalcelltype65
        namedstyle65.Font = New System.Drawing.Font("Arial", 10.0!)
        namedstyle65.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        namedstyle65.Locked = True
        namedstyle65.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle65.Renderer = generalcelltype65
        namedstyle65.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle66.Border = complexborder44
        generalcelltype66.FormatString = "yyyy/MM"
        generalcelltype66.IsDateFormat = True
        namedstyle66.CellType = generalcelltype66
        namedstyle66.Font = New System.Drawing.Font("Arial", 10.0!)
        namedstyle66.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle66.Locked = True
        namedstyle66.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle66.Renderer = generalcelltype66
        namedstyle66.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle67.Border = complexborder45
        generalcelltype67.WordWrap = True
        namedstyle67.CellType = generalcelltype67
        namedstyle67.Font = New System.Drawing.Font("Arial", 10.0!)
        namedstyle67.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        namedstyle67.Locked = True
        namedstyle67.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle67.Renderer = generalcelltype67
        namedstyle67.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle68.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle68.Border = complexborder46
        namedstyle68.CellType = generalcelltype68
        namedstyle68.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle68.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle68.Locked = True
        namedstyle68.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle68.Renderer = generalcelltype68
        namedstyle68.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle69.Border = complexborder47
        namedstyle69.CellType = generalcelltype69
        namedstyle69.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle69.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle69.Locked = True
        namedstyle69.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle69.Renderer = generalcelltype69
        namedstyle69.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle70.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle70.Border = complexborder48
        namedstyle70.CellType = generalcelltype70
        namedstyle70.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle70.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle70.Locked = True
        namedstyle70.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle70.Renderer = generalcelltype70
        namedstyle70.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle71.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle71.Border = complexborder49
        namedstyle71.CellType = generalcelltype71
        namedstyle71.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle71.Locked = True
        namedstyle71.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle71.Renderer = generalcelltype71
        namedstyle71.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle72.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle72.Border = complexborder50
        namedstyle72.CellType = generalcelltype72
        namedstyle72.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle72.Locked = True
        namedstyle72.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle72.Renderer = generalcelltype72
        namedstyle72.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedstyle73.CellType = generalcelltype73
        namedstyle73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        namedstyle73.Locked = True
        namedstyle73.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle73.Renderer = generalcelltype73
        namedstyle73.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle74.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        namedstyle74.Border = complexborder51
        namedstyle74.CellType = generalcelltype74
        namedstyle74.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        namedstyle74.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle74.Locked = True
        namedstyle74.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle74.Renderer = generalcelltype74
        namedstyle74.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle75.CellType = generalcelltype75
        namedstyle75.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle75.Locked = True
        namedstyle75.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle75.Renderer = generalcelltype75
        namedstyle75.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle76.CellType = generalcelltype76
        namedstyle76.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        namedstyle76.Locked = True
        namedstyle76.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle76.Renderer = generalcelltype76
        namedstyle76.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle77.BackColor = System.Drawing.SystemColors.Control
        namedstyle77.ForeColor = System.Drawing.SystemColors.ControlText
        namedstyle77.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle77.NoteIndicatorColor = System.Drawing.Color.Red
        columnheaderrenderer2.BackColor = System.Drawing.SystemColors.Control
        columnheaderrenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        columnheaderrenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        columnheaderrenderer2.Name = ""
        columnheaderrenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        columnheaderrenderer2.TextRotationAngle = 0.0R
        namedstyle77.Renderer = columnheaderrenderer2
        namedstyle77.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle78.BackColor = System.Drawing.SystemColors.Control
        namedstyle78.ForeColor = System.Drawing.SystemColors.ControlText
        namedstyle78.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle78.NoteIndicatorColor = System.Drawing.Color.Red
        rowheaderrenderer2.BackColor = System.Drawing.SystemColors.Control
        rowheaderrenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        rowheaderrenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        rowheaderrenderer2.Name = ""
        rowheaderrenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        rowheaderrenderer2.TextRotationAngle = 0.0R
        namedstyle78.Renderer = rowheaderrenderer2
        namedstyle78.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle79.BackColor = System.Drawing.SystemColors.Control
        namedstyle79.ForeColor = System.Drawing.SystemColors.ControlText
        namedstyle79.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        namedstyle79.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle79.Renderer = cornerrenderer2
        namedstyle79.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        namedstyle80.BackColor = System.Drawing.SystemColors.Window
        namedstyle80.CellType = generalcelltype77
        namedstyle80.ForeColor = System.Drawing.SystemColors.WindowText
        namedstyle80.NoteIndicatorColor = System.Drawing.Color.Red
        namedstyle80.Renderer = generalcelltype77
        Me.sprFleetOutStandg_Sheet2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {namedstyle51, namedstyle52, namedstyle53, namedstyle54, namedstyle55, namedstyle56, namedstyle57, namedstyle58, namedstyle59, namedstyle60, namedstyle61, namedstyle62, namedstyle63, namedstyle64, namedstyle65, namedstyle66, namedstyle67, namedstyle68, namedstyle69, namedstyle70, namedstyle71, namedstyle72, namedstyle73, namedstyle74, namedstyle75, namedstyle76, namedstyle77, namedstyle78, namedstyle79, namedstyle80})
        Me.sprFleetOutStandg_Sheet2.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.sprFleetOutStandg_Sheet2.PrintInfo.Margin.Footer = 49
        Me.sprFleetOutStandg_Sheet2.PrintInfo.Margin.Header = 49
        Me.sprFleetOutStandg_Sheet2.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        Me.sprFleetOutStandg_Sheet2.PrintInfo.PageOrder = FarPoint.Win.Spread.PrintPageOrder.DownThenOver
        Me.sprFleetOutStandg_Sheet2.PrintInfo.PaperSize = CType(resources.GetObject("resource.PaperSize4"), System.Drawing.Printing.PaperSize)
        Me.sprFleetOutStandg_Sheet2.PrintInfo.ShowBorder = False
        Me.sprFleetOutStandg_Sheet2.PrintInfo.ShowColor = True
        Me.sprFleetOutStandg_Sheet2.PrintInfo.ShowColumnHeader = FarPoint.Win.Spread.PrintHeader.Hide
        Me.sprFleetOutStandg_Sheet2.PrintInfo.ShowGrid = False
        Me.sprFleetOutStandg_Sheet2.PrintInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Hide
        Me.sprFleetOutStandg_Sheet2.PrintInfo.ZoomFactor = 1.0!
        Me.sprFleetOutStandg_Sheet2.Protect = False
        Me.sprFleetOutStandg_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprFleetOutStandg_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprFleetOutStandg_Sheet2.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprFleetOutStandg_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFleetOutStandg_Sheet2.RowHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.Color.White)
        Me.sprFleetOutStandg_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprFleetOutStandg_Sheet2.RowHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.Color.White)
        Me.sprFleetOutStandg_Sheet2.RowHeader.Visible = False
        Me.sprFleetOutStandg_Sheet2.Rows.Default.Height = 17.0!
        Me.sprFleetOutStandg_Sheet2.Rows.Get(0).Height = 20.0!
        Me.sprFleetOutStandg_Sheet2.Rows.Get(1).Height = 19.0!
        Me.sprFleetOutStandg_Sheet2.Rows.Get(2).Height = 21.0!
        Me.sprFleetOutStandg_Sheet2.Rows.Get(3).Height = 18.0!
        Me.sprFleetOutStandg_Sheet2.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.Color.White)
        Me.sprFleetOutStandg_Sheet2.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprFleetOutStandg_Sheet2.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFleetOutStandg_Sheet2.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.Color.White)
        Me.sprFleetOutStandg_Sheet2.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Dotted, System.Drawing.Color.White)
        Me.sprFleetOutStandg_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sprFleetOutStandg)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(944, 624)
        Me.Panel1.TabIndex = 14
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnSaveExcel)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.btnPreview)
        Me.Panel2.Controls.Add(Me.btnPrint)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 624)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(944, 40)
        Me.Panel2.TabIndex = 15
        '
        'btnSaveExcel
        '
        Me.btnSaveExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveExcel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveExcel.Location = New System.Drawing.Point(216, 7)
        Me.btnSaveExcel.Name = "btnSaveExcel"
        Me.btnSaveExcel.Size = New System.Drawing.Size(96, 28)
        Me.btnSaveExcel.TabIndex = 17
        Me.btnSaveExcel.Text = "Output Excel"
        Me.btnSaveExcel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(836, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 28)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPreview.Location = New System.Drawing.Point(113, 7)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(96, 28)
        Me.btnPreview.TabIndex = 15
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPrint.Location = New System.Drawing.Point(12, 7)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(96, 28)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'SheetView1_SpreadChart1
        '
        Me.SheetView1_SpreadChart1.ChartName = "Chart 1"
        Me.SheetView1_SpreadChart1.ContextMenuStrip = Nothing
        Me.SheetView1_SpreadChart1.DataSetting = New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False)
        Me.SheetView1_SpreadChart1.IgnoreChanged = False
        Me.SheetView1_SpreadChart1.IgnoreDestroyInDesignMode = False
        Me.SheetView1_SpreadChart1.IgnoreUpdateShapeLocation = False
        Me.SheetView1_SpreadChart1.LastSwitchStatus = False
        Me.SheetView1_SpreadChart1.Locked = True
        Me.SheetView1_SpreadChart1.Model.Fill = New FarPoint.Win.Chart.SolidFill(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)))
        legendarea5.AlignmentX = 0.5!
        legendarea5.Border = New FarPoint.Win.Chart.SolidLine(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), 0.25!)
        legendarea5.Fill = New FarPoint.Win.Chart.SolidFill(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)))
        legendarea5.Location = New System.Drawing.PointF(0.8975368!, 0.0915!)
        legendarea5.Padding = New FarPoint.Win.Chart.PaddingF(3.0!, 3.0!, 3.0!, 3.0!)
        legendarea5.TextFill = New FarPoint.Win.Chart.SolidFill(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)))
        legendarea5.TextFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.SheetView1_SpreadChart1.Model.LegendAreas.AddRange(New FarPoint.Win.Chart.LegendArea() {legendarea5})
        wall4.Fill = New FarPoint.Win.Chart.SolidFill(System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)))
        wall4.Visible = True
        yplotarea1.BackWall = wall4
        wall5.Visible = True
        yplotarea1.BottomWall = wall5
        yplotarea1.Elevation = 15.0!
        yplotarea1.GlobalAmbientLight = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        directionallight1.AmbientColor = System.Drawing.Color.Gray
        directionallight1.DiffuseColor = System.Drawing.Color.Gray
        directionallight1.DirectionX = 10.0!
        directionallight1.DirectionY = 20.0!
        directionallight1.DirectionZ = 30.0!
        directionallight1.SpecularColor = System.Drawing.Color.Black
        yplotarea1.Lights.Clear()
        yplotarea1.Lights.AddRange(New FarPoint.Win.Chart.Light() {directionallight1})
        yplotarea1.Location = New System.Drawing.PointF(0.1395!, 0.09770168!)
        yplotarea1.Projection = New FarPoint.Win.Chart.OrthogonalProjection()
        yplotarea1.Rotation = -21.0!
        lineseries1.CategoryNames.DataField = ""
        lineseries1.CategoryNames.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Category", "'Fleet''s Monthly'!$A$6:$A$17", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries1.GapDepth = 0.0!
        lineseries1.SeriesName = "Deck (N)"
        lineseries1.SeriesNameDataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Name", "'Fleet''s Monthly'!$B$5:$B$5", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries1.Values.DataField = ""
        lineseries1.Values.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Data", "'Fleet''s Monthly'!$B$6:$B$17", FarPoint.Win.Spread.Chart.SegmentDataType.DataPoints, New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries2.CategoryNames.DataField = ""
        lineseries2.CategoryNames.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Category", "'Fleet''s Monthly'!$A$6:$A$17", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries2.GapDepth = 0.0!
        lineseries2.SeriesName = "Engine (N)"
        lineseries2.SeriesNameDataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Name", "'Fleet''s Monthly'!$C$5:$C$5", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries2.Values.DataField = ""
        lineseries2.Values.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Data", "'Fleet''s Monthly'!$C$6:$C$17", FarPoint.Win.Spread.Chart.SegmentDataType.DataPoints, New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries3.CategoryNames.DataField = ""
        lineseries3.CategoryNames.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Category", "'Fleet''s Monthly'!$A$6:$A$17", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries3.GapDepth = 0.0!
        lineseries3.SeriesName = "Average (N)"
        lineseries3.SeriesNameDataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Name", "'Fleet''s Monthly'!$D$5:$D$5", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries3.Values.DataField = ""
        lineseries3.Values.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Data", "'Fleet''s Monthly'!$D$6:$D$17", FarPoint.Win.Spread.Chart.SegmentDataType.DataPoints, New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries4.CategoryNames.DataField = ""
        lineseries4.CategoryNames.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Category", "'Fleet''s Monthly'!$A$6:$A$17", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries4.GapDepth = 0.0!
        lineseries4.SeriesName = "Deck (C)"
        lineseries4.SeriesNameDataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Name", "'Fleet''s Monthly'!$E$5:$E$5", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries4.Values.DataField = ""
        lineseries4.Values.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Data", "'Fleet''s Monthly'!$E$6:$E$17", FarPoint.Win.Spread.Chart.SegmentDataType.DataPoints, New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries5.CategoryNames.DataField = ""
        lineseries5.CategoryNames.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Category", "'Fleet''s Monthly'!$A$6:$A$17", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries5.GapDepth = 0.0!
        lineseries5.SeriesName = "Engine (C)"
        lineseries5.SeriesNameDataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Name", "'Fleet''s Monthly'!$F$5:$F$5", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries5.Values.DataField = ""
        lineseries5.Values.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Data", "'Fleet''s Monthly'!$F$6:$F$17", FarPoint.Win.Spread.Chart.SegmentDataType.DataPoints, New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries6.CategoryNames.DataField = ""
        lineseries6.CategoryNames.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Category", "'Fleet''s Monthly'!$A$6:$A$17", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries6.GapDepth = 0.0!
        lineseries6.SeriesName = "Average (C)"
        lineseries6.SeriesNameDataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Name", "'Fleet''s Monthly'!$G$5:$G$5", FarPoint.Win.Spread.Chart.SegmentDataType.[String], New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        lineseries6.Values.DataField = ""
        lineseries6.Values.DataSource = New FarPoint.Win.Spread.Chart.SeriesDataField(Me.sprFleetOutStandg, "Data", "'Fleet''s Monthly'!$G$6:$G$17", FarPoint.Win.Spread.Chart.SegmentDataType.DataPoints, New FarPoint.Win.Spread.Chart.ChartDataSetting(FarPoint.Win.Spread.Chart.EmptyValueStyle.Empty, False))
        yplotarea1.Series.AddRange(New FarPoint.Win.Chart.Series() {lineseries1, lineseries2, lineseries3, lineseries4, lineseries5, lineseries6})
        wall6.Visible = True
        yplotarea1.SideWall = wall6
        yplotarea1.Size = New System.Drawing.SizeF(0.6776625!, 0.7732875!)
        generalformatter1.DateTimeFormat = CType(resources.GetObject("GeneralFormatter1.DateTimeFormat"), System.Globalization.DateTimeFormatInfo)
        generalformatter1.NumberFormat = Nothing
        indexaxis1.LabelFormatter = generalformatter1
        indexaxis1.LabelTextFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        indexaxis1.Location = FarPoint.Win.Chart.AxisLocation.Far
        indexaxis1.MajorGridVisible = True
        indexaxis1.Reverse = True
        indexaxis1.TickBetween = False
        yplotarea1.XAxis = indexaxis1
        valueaxis1.AutoMajorUnit = False
        valueaxis1.AutoMaximum = False
        valueaxis1.AutoMinorUnit = False
        valueaxis1.LabelTextFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        valueaxis1.Location = FarPoint.Win.Chart.AxisLocation.Near
        valueaxis1.MajorUnit = 5.0R
        valueaxis1.Maximum = 25.0R
        valueaxis1.MinorUnit = 5.0R
        valueaxis1.Position = FarPoint.Win.Chart.AxisPosition.Inside
        valueaxis1.Title = "(%)"
        valueaxis1.TitleTextDirection = FarPoint.Win.Chart.TextDirection.Left
        valueaxis1.TitleTextFill = New FarPoint.Win.Chart.SolidFill(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)))
        valueaxis1.TitleTextFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        yplotarea1.YAxes.Clear()
        yplotarea1.YAxes.AddRange(New FarPoint.Win.Chart.ValueAxis() {valueaxis1})
        yplotarea1.ZAxis = indexaxis2
        Me.SheetView1_SpreadChart1.Model.PlotAreas.AddRange(New FarPoint.Win.Chart.PlotArea() {yplotarea1})
        Me.SheetView1_SpreadChart1.Rectangle = New System.Drawing.Rectangle(0, 420, 834, 238)
        Me.SheetView1_SpreadChart1.SheetName = "SheetView1"
        Me.SheetView1_SpreadChart1.ShouldUseLastSwitchStatus = True
        '
        'frmFleetOutstanding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(944, 664)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(867, 666)
        Me.Name = "frmFleetOutstanding"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fleet Outstanding"
        CType(Me.sprFleetOutStandg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFleetOutStandg_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFleetOutStandg_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
