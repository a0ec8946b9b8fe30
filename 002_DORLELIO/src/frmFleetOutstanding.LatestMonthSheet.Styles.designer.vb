Partial Class frmFleetOutstanding
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFleetOutstanding))
        Dim NamedStyle59 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-15")
        Dim GeneralCellType92 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle60 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-16")
        Dim ComplexBorder30 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim GeneralCellType93 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle61 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-17")
        Dim ComplexBorder31 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim GeneralCellType94 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle62 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-18")
        Dim ComplexBorder32 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim GeneralCellType95 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle63 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-19")
        Dim ComplexBorder33 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim GeneralCellType96 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle64 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-20")
        Dim ComplexBorder34 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim GeneralCellType97 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-21")
        Dim GeneralCellType98 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle66 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-22")
        Dim GeneralCellType99 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle67 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-23")
        Dim GeneralCellType100 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle68 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-24")
        Dim ComplexBorder35 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType101 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle69 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-25")
        Dim ComplexBorder36 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType102 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle70 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-26")
        Dim ComplexBorder37 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType103 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle71 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-27")
        Dim ComplexBorder38 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType104 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle72 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-28")
        Dim GeneralCellType105 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle73 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-29")
        Dim ComplexBorder39 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType106 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle74 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-30")
        Dim ComplexBorder40 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType107 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle75 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-31")
        Dim ComplexBorder41 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType108 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle76 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-32")
        Dim ComplexBorder42 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))))
        Dim GeneralCellType109 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle77 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-33")
        Dim ComplexBorder43 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType110 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle78 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-34")
        Dim ComplexBorder44 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType111 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle79 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-35")
        Dim ComplexBorder45 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType112 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle80 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-36")
        Dim ComplexBorder46 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType113 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle81 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-37")
        Dim GeneralCellType114 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle82 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-38")
        Dim ComplexBorder47 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType115 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle83 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-15-Each Ship's")
        Dim GeneralCellType116 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle84 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("x-1-15-Fleet's Monthly")
        Dim GeneralCellType117 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle85 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim ColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim NamedStyle86 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim RowHeaderRenderer7 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim NamedStyle87 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer7 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer()
        Dim NamedStyle88 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType118 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType119 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType120 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType121 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType122 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType123 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType124 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType125 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType126 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType127 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType128 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType129 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType130 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType131 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType132 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType133 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType134 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType135 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType136 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType137 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType138 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType139 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ComplexBorder48 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType140 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ComplexBorder49 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType141 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ComplexBorder50 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType142 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ComplexBorder51 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType143 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ComplexBorder52 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType144 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ComplexBorder53 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.BorderNone Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType145 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ComplexBorder54 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType((((FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine Or FarPoint.Win.ComplexBorderSideStyle.BorderNone) _
                    Or FarPoint.Win.ComplexBorderSideStyle.DoubleThinLine) _
                    Or FarPoint.Win.ComplexBorderSideStyle.BorderNone), FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim GeneralCellType146 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        NamedStyle59.CellType = GeneralCellType92
        NamedStyle59.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle59.Locked = True
        NamedStyle59.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle59.Renderer = GeneralCellType92
        NamedStyle59.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle60.Border = ComplexBorder30
        GeneralCellType93.FormatString = "0%"
        NamedStyle60.CellType = GeneralCellType93
        NamedStyle60.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle60.Locked = True
        NamedStyle60.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle60.Renderer = GeneralCellType93
        NamedStyle60.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle61.Border = ComplexBorder31
        GeneralCellType94.FormatString = "#,##0;-#,##0"
        GeneralCellType94.NegativeRed = True
        NamedStyle61.CellType = GeneralCellType94
        NamedStyle61.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle61.Locked = True
        NamedStyle61.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle61.Renderer = GeneralCellType94
        NamedStyle61.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle62.Border = ComplexBorder32
        GeneralCellType95.FormatString = "#,##0.00"
        GeneralCellType95.NegativeRed = True
        NamedStyle62.CellType = GeneralCellType95
        NamedStyle62.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle62.Locked = True
        NamedStyle62.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle62.Renderer = GeneralCellType95
        NamedStyle62.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle63.Border = ComplexBorder33
        GeneralCellType96.FormatString = "C"
        GeneralCellType96.NegativeRed = True
        NamedStyle63.CellType = GeneralCellType96
        NamedStyle63.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle63.Locked = True
        NamedStyle63.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle63.Renderer = GeneralCellType96
        NamedStyle63.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle64.Border = ComplexBorder34
        GeneralCellType97.FormatString = "C"
        GeneralCellType97.NegativeRed = True
        NamedStyle64.CellType = GeneralCellType97
        NamedStyle64.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle64.Locked = True
        NamedStyle64.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle64.Renderer = GeneralCellType97
        NamedStyle64.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle65.CellType = GeneralCellType98
        NamedStyle65.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        NamedStyle65.Locked = True
        NamedStyle65.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle65.Renderer = GeneralCellType98
        NamedStyle65.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle66.CellType = GeneralCellType99
        NamedStyle66.Font = New System.Drawing.Font("Arial", 11.0!)
        NamedStyle66.Locked = True
        NamedStyle66.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle66.Renderer = GeneralCellType99
        NamedStyle66.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle67.CellType = GeneralCellType100
        NamedStyle67.Font = New System.Drawing.Font("Arial", 10.0!)
        NamedStyle67.Locked = True
        NamedStyle67.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle67.Renderer = GeneralCellType100
        NamedStyle67.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle68.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle68.Border = ComplexBorder35
        NamedStyle68.CellType = GeneralCellType101
        NamedStyle68.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle68.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle68.Locked = True
        NamedStyle68.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle68.Renderer = GeneralCellType101
        NamedStyle68.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle69.Border = ComplexBorder36
        NamedStyle69.CellType = GeneralCellType102
        NamedStyle69.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle69.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle69.Locked = True
        NamedStyle69.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle69.Renderer = GeneralCellType102
        NamedStyle69.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle70.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle70.Border = ComplexBorder37
        NamedStyle70.CellType = GeneralCellType103
        NamedStyle70.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle70.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle70.Locked = True
        NamedStyle70.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle70.Renderer = GeneralCellType103
        NamedStyle70.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle71.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle71.Border = ComplexBorder38
        NamedStyle71.CellType = GeneralCellType104
        NamedStyle71.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle71.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle71.Locked = True
        NamedStyle71.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle71.Renderer = GeneralCellType104
        NamedStyle71.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle72.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle72.CellType = GeneralCellType105
        NamedStyle72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        NamedStyle72.Locked = True
        NamedStyle72.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle72.Renderer = GeneralCellType105
        NamedStyle72.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle73.Border = ComplexBorder39
        GeneralCellType106.FormatString = "N"
        NamedStyle73.CellType = GeneralCellType106
        NamedStyle73.Font = New System.Drawing.Font("Arial", 10.0!)
        NamedStyle73.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle73.Locked = True
        NamedStyle73.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle73.Renderer = GeneralCellType106
        NamedStyle73.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle74.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle74.Border = ComplexBorder40
        GeneralCellType107.FormatString = "yyyy/MM"
        GeneralCellType107.IsDateFormat = True
        NamedStyle74.CellType = GeneralCellType107
        NamedStyle74.Font = New System.Drawing.Font("Arial", 10.0!)
        NamedStyle74.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle74.Locked = True
        NamedStyle74.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle74.Renderer = GeneralCellType107
        NamedStyle74.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle75.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle75.Border = ComplexBorder41
        GeneralCellType108.WordWrap = True
        NamedStyle75.CellType = GeneralCellType108
        NamedStyle75.Font = New System.Drawing.Font("Arial", 10.0!)
        NamedStyle75.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle75.Locked = True
        NamedStyle75.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle75.Renderer = GeneralCellType108
        NamedStyle75.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle76.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle76.Border = ComplexBorder42
        NamedStyle76.CellType = GeneralCellType109
        NamedStyle76.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle76.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle76.Locked = True
        NamedStyle76.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle76.Renderer = GeneralCellType109
        NamedStyle76.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle77.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle77.Border = ComplexBorder43
        NamedStyle77.CellType = GeneralCellType110
        NamedStyle77.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle77.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle77.Locked = True
        NamedStyle77.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle77.Renderer = GeneralCellType110
        NamedStyle77.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle78.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle78.Border = ComplexBorder44
        NamedStyle78.CellType = GeneralCellType111
        NamedStyle78.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle78.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle78.Locked = True
        NamedStyle78.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle78.Renderer = GeneralCellType111
        NamedStyle78.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle79.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle79.Border = ComplexBorder45
        NamedStyle79.CellType = GeneralCellType112
        NamedStyle79.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle79.Locked = True
        NamedStyle79.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle79.Renderer = GeneralCellType112
        NamedStyle79.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle80.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle80.Border = ComplexBorder46
        NamedStyle80.CellType = GeneralCellType113
        NamedStyle80.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle80.Locked = True
        NamedStyle80.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle80.Renderer = GeneralCellType113
        NamedStyle80.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle81.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle81.CellType = GeneralCellType114
        NamedStyle81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        NamedStyle81.Locked = True
        NamedStyle81.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle81.Renderer = GeneralCellType114
        NamedStyle81.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle82.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle82.Border = ComplexBorder47
        NamedStyle82.CellType = GeneralCellType115
        NamedStyle82.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        NamedStyle82.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle82.Locked = True
        NamedStyle82.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle82.Renderer = GeneralCellType115
        NamedStyle82.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle83.CellType = GeneralCellType116
        NamedStyle83.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle83.Locked = True
        NamedStyle83.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle83.Renderer = GeneralCellType116
        NamedStyle83.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle84.CellType = GeneralCellType117
        NamedStyle84.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        NamedStyle84.Locked = True
        NamedStyle84.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle84.Renderer = GeneralCellType117
        NamedStyle84.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle85.BackColor = System.Drawing.SystemColors.Control
        NamedStyle85.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle85.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle85.NoteIndicatorColor = System.Drawing.Color.Red
        ColumnHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer7.Name = ""
        ColumnHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer7.TextRotationAngle = 0R
        NamedStyle85.Renderer = ColumnHeaderRenderer7
        NamedStyle85.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle86.BackColor = System.Drawing.SystemColors.Control
        NamedStyle86.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle86.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle86.NoteIndicatorColor = System.Drawing.Color.Red
        RowHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer7.Name = ""
        RowHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer7.TextRotationAngle = 0R
        NamedStyle86.Renderer = RowHeaderRenderer7
        NamedStyle86.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle87.BackColor = System.Drawing.SystemColors.Control
        NamedStyle87.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle87.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle87.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle87.Renderer = CornerRenderer7
        NamedStyle87.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle88.BackColor = System.Drawing.SystemColors.Window
        NamedStyle88.CellType = GeneralCellType118
        NamedStyle88.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle88.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle88.Renderer = GeneralCellType118
        Me.SheetView3.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle59, NamedStyle60, NamedStyle61, NamedStyle62, NamedStyle63, NamedStyle64, NamedStyle65, NamedStyle66, NamedStyle67, NamedStyle68, NamedStyle69, NamedStyle70, NamedStyle71, NamedStyle72, NamedStyle73, NamedStyle74, NamedStyle75, NamedStyle76, NamedStyle77, NamedStyle78, NamedStyle79, NamedStyle80, NamedStyle81, NamedStyle82, NamedStyle83, NamedStyle84, NamedStyle85, NamedStyle86, NamedStyle87, NamedStyle88})
        Me.SheetView3.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.SheetView3.PrintInfo.Margin.Footer = 49
        Me.SheetView3.PrintInfo.Margin.Header = 49
        Me.SheetView3.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Portrait
        Me.SheetView3.PrintInfo.PageOrder = FarPoint.Win.Spread.PrintPageOrder.DownThenOver
        Me.SheetView3.PrintInfo.PaperSize = CType(resources.GetObject("resource.PaperSize2"), System.Drawing.Printing.PaperSize)
        Me.SheetView3.PrintInfo.ShowBorder = False
        Me.SheetView3.PrintInfo.ShowColor = True
        Me.SheetView3.PrintInfo.ShowColumnHeader = FarPoint.Win.Spread.PrintHeader.Hide
        Me.SheetView3.PrintInfo.ShowGrid = False
        Me.SheetView3.PrintInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Hide
        Me.SheetView3.PrintInfo.ZoomFactor = 1.0!
        Me.SheetView3.Protect = False
        CType(Me.SheetView3.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.SheetView3.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView3.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.SheetView3.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView3.RowHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Lowered, System.Drawing.Color.White)
        CType(Me.SheetView3.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView3.RowHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Lowered, System.Drawing.Color.White)
        Me.SheetView3.RowHeader.Visible = False
        CType(Me.SheetView3.Rows.Default, FarPoint.Win.Spread.Row).Height = 17.0!
        Me.SheetView3.Rows.Get(0).Height = 20.0!
        Me.SheetView3.Rows.Get(1).Height = 19.0!
        Me.SheetView3.Rows.Get(2).Height = 21.0!
        Me.SheetView3.Rows.Get(3).Height = 18.0!
        Me.SheetView3.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Lowered, System.Drawing.Color.White)
        Me.SheetView3.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.SheetView3.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView3.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Lowered, System.Drawing.Color.White)
        Me.SheetView3.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.White)
        Me.SheetView3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprFleetOutStandg_Sheet1
        '
        Me.sprFleetOutStandg_Sheet1.Reset()
        Me.sprFleetOutStandg_Sheet1.SheetName = "Next Month"
        Me.sprFleetOutStandg_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFleetOutStandg_Sheet1.ColumnCount = 15
        Me.sprFleetOutStandg_Sheet1.RowCount = 9
        Me.sprFleetOutStandg_Sheet1.NamedStyles = New FarPoint.Win.Spread.NamedStyleCollection()
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType119.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 0).CellType = GeneralCellType119
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType120.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 3).CellType = GeneralCellType120
        GeneralCellType121.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 4).CellType = GeneralCellType121
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType122.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 5).CellType = GeneralCellType122
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 5).ColumnSpan = 4
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType123.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 6).CellType = GeneralCellType123
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 6).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType124.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 7).CellType = GeneralCellType124
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 7).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType125.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 8).CellType = GeneralCellType125
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 8).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType126.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 0).CellType = GeneralCellType126
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 11.0!)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType127.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 3).CellType = GeneralCellType127
        GeneralCellType128.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 4).CellType = GeneralCellType128
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType129.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 5).CellType = GeneralCellType129
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 5).ColumnSpan = 4
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 5).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType130.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 6).CellType = GeneralCellType130
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 6).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType131.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 7).CellType = GeneralCellType131
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 7).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType132.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 8).CellType = GeneralCellType132
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 8).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(1, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType133.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 0).CellType = GeneralCellType133
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 0).Value = "Fleet Outstanding (Next Month)"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType134.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 3).CellType = GeneralCellType134
        GeneralCellType135.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 4).CellType = GeneralCellType135
        GeneralCellType136.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 5).CellType = GeneralCellType136
        GeneralCellType137.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 6).CellType = GeneralCellType137
        GeneralCellType138.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 7).CellType = GeneralCellType138
        GeneralCellType139.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(2, 8).CellType = GeneralCellType139
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).Border = ComplexBorder48
        GeneralCellType140.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).CellType = GeneralCellType140
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).RowSpan = 3
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).Value = "Vessel"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).Border = ComplexBorder49
        GeneralCellType141.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).CellType = GeneralCellType141
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).RowSpan = 3
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).Value = "Year"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).Border = ComplexBorder50
        GeneralCellType142.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).CellType = GeneralCellType142
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).RowSpan = 3
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).Value = "Month"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).Border = ComplexBorder51
        GeneralCellType143.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).CellType = GeneralCellType143
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).ColumnSpan = 6
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).Value = "DECK"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 4).StyleName = "x-1-35"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 5).StyleName = "x-1-36"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).Border = ComplexBorder52
        GeneralCellType144.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).CellType = GeneralCellType144
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).Locked = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).Value = "Critical"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 7).StyleName = "x-1-38"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 8).StyleName = "x-1-38"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).Border = ComplexBorder53
        GeneralCellType145.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).CellType = GeneralCellType145
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).ColumnSpan = 6
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).Value = "ENGINE"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 10).StyleName = "x-1-35"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 11).StyleName = "x-1-36"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 12).Border = ComplexBorder54
        GeneralCellType146.ReadOnly = True
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 12).CellType = GeneralCellType146
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 12).Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 12).Value = "Critical"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 13).StyleName = "x-1-38"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(3, 14).StyleName = "x-1-38"
        Me.sprFleetOutStandg_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprFleetOutStandg_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprFleetOutStandg_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFleetOutStandg_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprFleetOutStandg_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    End Sub

End Class
