Partial Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        '
        'fpSpreadDefrostSection_Sheet1
        '
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50", "1:00", "1:10", "1:20", "1:30", "1:40", "1:50", "2:00", _
                "2:10", "2:20", "2:30", "2:40", "2:50", "3:00", "3:10", "3:20", "3:30", "3:40", "3:50", "4:00", _
                "4:10", "4:20", "4:30", "4:40", "4:50", "5:00", "5:10", "5:20", "5:30", "5:40", "5:50", "6:00", _
                "6:10", "6:20", "6:30", "6:40", "6:50", "7:00", "7:10", "7:20", "7:30", "7:40", "7:50", "8:00", _
                "8:10", "8:20", "8:30", "8:40", "8:50", "9:00", "9:10", "9:20", "9:30", "9:40", "9:50", "10:00", _
                "10:10", "10:20", "10:30", "10:40", "10:50", "11:00", "11:10", "11:20", "11:30", "11:40", "11:50", "12:00", _
                "12:10", "12:20", "12:30", "12:40", "12:50", "13:00", "13:10", "13:20", "13:30", "13:40", "13:50", "14:00", _
                "14:10", "14:20", "14:30", "14:40", "14:50", "15:00", "15:10", "15:20", "15:30", "15:40", "15:50", "16:00", _
                "16:10", "16:20", "16:30", "16:40", "16:50", "17:00", "17:10", "17:20", "17:30", "17:40", "17:50", "18:00", _
                "18:10", "18:20", "18:30", "18:40", "18:50", "19:00", "19:10", "19:20", "19:30", "19:40", "19:50", "20:00", _
                "20:10", "20:20", "20:30", "20:40", "20:50", "21:00", "21:10", "21:20", "21:30", "21:40", "21:50", "22:00", _
                "22:10", "22:20", "22:30", "22:40", "22:50", "23:00", "23:10", "23:20", "23:30", "23:40", "23:50", "NU"}
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(14, 2).CellType = ComboBoxCellType1
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(14, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(14, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(14, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(14, 3).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(14, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 0).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 0).Value = "Sd3"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 1).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 1).Value = "Holiday Defrost Start 3:"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50", "1:00", "1:10", "1:20", "1:30", "1:40", "1:50", "2:00", _
                "2:10", "2:20", "2:30", "2:40", "2:50", "3:00", "3:10", "3:20", "3:30", "3:40", "3:50", "4:00", _
                "4:10", "4:20", "4:30", "4:40", "4:50", "5:00", "5:10", "5:20", "5:30", "5:40", "5:50", "6:00", _
                "6:10", "6:20", "6:30", "6:40", "6:50", "7:00", "7:10", "7:20", "7:30", "7:40", "7:50", "8:00", _
                "8:10", "8:20", "8:30", "8:40", "8:50", "9:00", "9:10", "9:20", "9:30", "9:40", "9:50", "10:00", _
                "10:10", "10:20", "10:30", "10:40", "10:50", "11:00", "11:10", "11:20", "11:30", "11:40", "11:50", "12:00", _
                "12:10", "12:20", "12:30", "12:40", "12:50", "13:00", "13:10", "13:20", "13:30", "13:40", "13:50", "14:00", _
                "14:10", "14:20", "14:30", "14:40", "14:50", "15:00", "15:10", "15:20", "15:30", "15:40", "15:50", "16:00", _
                "16:10", "16:20", "16:30", "16:40", "16:50", "17:00", "17:10", "17:20", "17:30", "17:40", "17:50", "18:00", _
                "18:10", "18:20", "18:30", "18:40", "18:50", "19:00", "19:10", "19:20", "19:30", "19:40", "19:50", "20:00", _
                "20:10", "20:20", "20:30", "20:40", "20:50", "21:00", "21:10", "21:20", "21:30", "21:40", "21:50", "22:00", _
                "22:10", "22:20", "22:30", "22:40", "22:50", "23:00", "23:10", "23:20", "23:30", "23:40", "23:50", "NU"}
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 2).CellType = ComboBoxCellType2
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 3).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(15, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 0).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 0).Value = "Sd4"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 1).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 1).Value = "Holiday Defrost Start 4:"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50", "1:00", "1:10", "1:20", "1:30", "1:40", "1:50", "2:00", _
                "2:10", "2:20", "2:30", "2:40", "2:50", "3:00", "3:10", "3:20", "3:30", "3:40", "3:50", "4:00", _
                "4:10", "4:20", "4:30", "4:40", "4:50", "5:00", "5:10", "5:20", "5:30", "5:40", "5:50", "6:00", _
                "6:10", "6:20", "6:30", "6:40", "6:50", "7:00", "7:10", "7:20", "7:30", "7:40", "7:50", "8:00", _
                "8:10", "8:20", "8:30", "8:40", "8:50", "9:00", "9:10", "9:20", "9:30", "9:40", "9:50", "10:00", _
                "10:10", "10:20", "10:30", "10:40", "10:50", "11:00", "11:10", "11:20", "11:30", "11:40", "11:50", "12:00", _
                "12:10", "12:20", "12:30", "12:40", "12:50", "13:00", "13:10", "13:20", "13:30", "13:40", "13:50", "14:00", _
                "14:10", "14:20", "14:30", "14:40", "14:50", "15:00", "15:10", "15:20", "15:30", "15:40", "15:50", "16:00", _
                "16:10", "16:20", "16:30", "16:40", "16:50", "17:00", "17:10", "17:20", "17:30", "17:40", "17:50", "18:00", _
                "18:10", "18:20", "18:30", "18:40", "18:50", "19:00", "19:10", "19:20", "19:30", "19:40", "19:50", "20:00", _
                "20:10", "20:20", "20:30", "20:40", "20:50", "21:00", "21:10", "21:20", "21:30", "21:40", "21:50", "22:00", _
                "22:10", "22:20", "22:30", "22:40", "22:50", "23:00", "23:10", "23:20", "23:30", "23:40", "23:50", "NU"}
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 2).CellType = ComboBoxCellType3
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 3).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(16, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 0).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 0).Value = "Sd5"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 1).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 1).Value = "Holiday Defrost Start 5:"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50", "1:00", "1:10", "1:20", "1:30", "1:40", "1:50", "2:00", _
                "2:10", "2:20", "2:30", "2:40", "2:50", "3:00", "3:10", "3:20", "3:30", "3:40", "3:50", "4:00", _
                "4:10", "4:20", "4:30", "4:40", "4:50", "5:00", "5:10", "5:20", "5:30", "5:40", "5:50", "6:00", _
                "6:10", "6:20", "6:30", "6:40", "6:50", "7:00", "7:10", "7:20", "7:30", "7:40", "7:50", "8:00", _
                "8:10", "8:20", "8:30", "8:40", "8:50", "9:00", "9:10", "9:20", "9:30", "9:40", "9:50", "10:00", _
                "10:10", "10:20", "10:30", "10:40", "10:50", "11:00", "11:10", "11:20", "11:30", "11:40", "11:50", "12:00", _
                "12:10", "12:20", "12:30", "12:40", "12:50", "13:00", "13:10", "13:20", "13:30", "13:40", "13:50", "14:00", _
                "14:10", "14:20", "14:30", "14:40", "14:50", "15:00", "15:10", "15:20", "15:30", "15:40", "15:50", "16:00", _
                "16:10", "16:20", "16:30", "16:40", "16:50", "17:00", "17:10", "17:20", "17:30", "17:40", "17:50", "18:00", _
                "18:10", "18:20", "18:30", "18:40", "18:50", "19:00", "19:10", "19:20", "19:30", "19:40", "19:50", "20:00", _
                "20:10", "20:20", "20:30", "20:40", "20:50", "21:00", "21:10", "21:20", "21:30", "21:40", "21:50", "22:00", _
                "22:10", "22:20", "22:30", "22:40", "22:50", "23:00", "23:10", "23:20", "23:30", "23:40", "23:50", "NU"}
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 2).CellType = ComboBoxCellType4
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 3).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(17, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 0).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 0).Value = "Sd6"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 1).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 1).Value = "Holiday Defrost Start 6:"
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50", "1:00", "1:10", "1:20", "1:30", "1:40", "1:50", "2:00", _
                "2:10", "2:20", "2:30", "2:40", "2:50", "3:00", "3:10", "3:20", "3:30", "3:40", "3:50", "4:00", _
                "4:10", "4:20", "4:30", "4:40", "4:50", "5:00", "5:10", "5:20", "5:30", "5:40", "5:50", "6:00", _
                "6:10", "6:20", "6:30", "6:40", "6:50", "7:00", "7:10", "7:20", "7:30", "7:40", "7:50", "8:00", _
                "8:10", "8:20", "8:30", "8:40", "8:50", "9:00", "9:10", "9:20", "9:30", "9:40", "9:50", "10:00", _
                "10:10", "10:20", "10:30", "10:40", "10:50", "11:00", "11:10", "11:20", "11:30", "11:40", "11:50", "12:00", _
                "12:10", "12:20", "12:30", "12:40", "12:50", "13:00", "13:10", "13:20", "13:30", "13:40", "13:50", "14:00", _
                "14:10", "14:20", "14:30", "14:40", "14:50", "15:00", "15:10", "15:20", "15:30", "15:40", "15:50", "16:00", _
                "16:10", "16:20", "16:30", "16:40", "16:50", "17:00", "17:10", "17:20", "17:30", "17:40", "17:50", "18:00", _
                "18:10", "18:20", "18:30", "18:40", "18:50", "19:00", "19:10", "19:20", "19:30", "19:40", "19:50", "20:00", _
                "20:10", "20:20", "20:30", "20:40", "20:50", "21:00", "21:10", "21:20", "21:30", "21:40", "21:50", "22:00", _
                "22:10", "22:20", "22:30", "22:40", "22:50", "23:00", "23:10", "23:20", "23:30", "23:40", "23:50", "NU"}
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 2).CellType = ComboBoxCellType5
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 3).Locked = True
        Me.fpSpreadDefrostSection_Sheet1.Cells.Get(18, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDefrostSection_Sheet1.ColumnHeader.Visible = False
        Me.fpSpreadDefrostSection_Sheet1.Columns.Get(0).Width = 72.0!
        Me.fpSpreadDefrostSection_Sheet1.Columns.Get(1).Width = 230.0!
        Me.fpSpreadDefrostSection_Sheet1.Columns.Get(2).Width = 150.0!
        Me.fpSpreadDefrostSection_Sheet1.Columns.Get(3).Width = 65.0!
        Me.fpSpreadDefrostSection_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpSpreadDefrostSection_Sheet1.RowHeader.Visible = False
        Me.fpSpreadDefrostSection_Sheet1.Rows.Get(0).Height = 24.0!
        Me.fpSpreadDefrostSection_Sheet1.Rows.Get(1).Height = 29.0!
        Me.fpSpreadDefrostSection_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpSpreadSetupSection
        '
        Me.fpSpreadSetupSection.AccessibleDescription = "fpSpreadSetupSection, Sheet1, Row 0, Column 0, Setup Section"
        Me.fpSpreadSetupSection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpSpreadSetupSection.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSpreadSetupSection.Location = New System.Drawing.Point(21, 29)
        Me.fpSpreadSetupSection.Name = "fpSpreadSetupSection"
        Me.fpSpreadSetupSection.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSpreadSetupSection_Sheet1})
        Me.fpSpreadSetupSection.Size = New System.Drawing.Size(466, 135)
        Me.fpSpreadSetupSection.TabIndex = 122
        Me.fpSpreadSetupSection.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fpSpreadSetupSection_Sheet1
        '
        Me.fpSpreadSetupSection_Sheet1.Reset()
        Me.fpSpreadSetupSection_Sheet1.SheetName = "Sheet1"
        Me.fpSpreadSetupSection_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpSpreadSetupSection_Sheet1.ColumnCount = 4
        Me.fpSpreadSetupSection_Sheet1.RowCount = 6
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.DarkGray
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 0).ColumnSpan = 4
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 0).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 0).Value = "Setup Section"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 1).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 2).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 3).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 0).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 0).Value = "Parameter"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 1).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 1).Value = "Description"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 2).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 2).Value = "Value"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 3).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 3).Value = "Units"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 0).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 0).Value = "Cin"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 1).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 1).Value = "Compressor Cut In Pressure Setpoint"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 3).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(2, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 0).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 0).Value = "CoU"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 1).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 1).Value = "Compressor Cut Out Pressure Setpoint"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 3).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 0).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 0).Value = "rEF"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 1).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 1).Value = "Refrigerant Selection for Regulation"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"R404A", "R507", "R134A", "R22", "R407C", "R407A", "R407F", "448", "449", "R410A"}
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 2).CellType = ComboBoxCellType6
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 3).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 0).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 0).Value = "SEt"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 1).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 1).Value = "Case Temperature Setpoint"
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 3).Locked = True
        Me.fpSpreadSetupSection_Sheet1.Cells.Get(5, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.ColumnHeader.Visible = False
        Me.fpSpreadSetupSection_Sheet1.Columns.Get(0).Width = 72.0!
        Me.fpSpreadSetupSection_Sheet1.Columns.Get(1).Width = 270.0!
        Me.fpSpreadSetupSection_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadSetupSection_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadSetupSection_Sheet1.Columns.Get(2).Width = 72.0!
        Me.fpSpreadSetupSection_Sheet1.Columns.Get(3).Width = 50.0!
        Me.fpSpreadSetupSection_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpSpreadSetupSection_Sheet1.RowHeader.Visible = False
        Me.fpSpreadSetupSection_Sheet1.Rows.Get(0).Height = 24.0!
        Me.fpSpreadSetupSection_Sheet1.Rows.Get(1).Height = 29.0!
        Me.fpSpreadSetupSection_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnClearHistory
        '
        Me.btnClearHistory.Location = New System.Drawing.Point(809, 448)
        Me.btnClearHistory.LookAndFeel.SkinName = "McSkin"
        Me.btnClearHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnClearHistory.Name = "btnClearHistory"
        Me.btnClearHistory.Size = New System.Drawing.Size(126, 28)
        Me.btnClearHistory.TabIndex = 26
        Me.btnClearHistory.Text = "Write To Device"
        '
        'chkEditValues
        '
        Me.chkEditValues.Location = New System.Drawing.Point(19, 10)
        Me.chkEditValues.Name = "chkEditValues"
        Me.chkEditValues.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEditValues.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEditValues.Properties.Appearance.Options.UseFont = True
        Me.chkEditValues.Properties.Appearance.Options.UseForeColor = True
        Me.chkEditValues.Properties.Caption = "Edit Configuration Data"
        Me.chkEditValues.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style2
        Me.chkEditValues.Size = New System.Drawing.Size(225, 22)
        Me.chkEditValues.TabIndex = 1
        Me.chkEditValues.Visible = False
        '
        'XtratbAlarmHistory
        '
        Me.XtratbAlarmHistory.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbAlarmHistory.Appearance.Header.Options.UseFont = True
        Me.XtratbAlarmHistory.Controls.Add(Me.PanelControl7)
        Me.XtratbAlarmHistory.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbAlarmHistory.Name = "XtratbAlarmHistory"
        Me.XtratbAlarmHistory.Size = New System.Drawing.Size(1029, 769)
        Me.XtratbAlarmHistory.Text = "Alarm History"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.fpSpreadLatest50Alarms)
        Me.PanelControl7.Controls.Add(Me.btnExportToExcel)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(1029, 769)
        Me.PanelControl7.TabIndex = 0
        '
        'fpSpreadLatest50Alarms
        '
        Me.fpSpreadLatest50Alarms.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, Identification"
        Me.fpSpreadLatest50Alarms.AllowUserZoom = False
        Me.fpSpreadLatest50Alarms.AutoClipboard = False
        Me.fpSpreadLatest50Alarms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpSpreadLatest50Alarms.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSpreadLatest50Alarms.Location = New System.Drawing.Point(20, 25)
        Me.fpSpreadLatest50Alarms.Name = "fpSpreadLatest50Alarms"
        Me.fpSpreadLatest50Alarms.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSpreadLatest50Alarms_Sheet1})
        Me.fpSpreadLatest50Alarms.Size = New System.Drawing.Size(531, 455)
        Me.fpSpreadLatest50Alarms.TabIndex = 124
        Me.fpSpreadLatest50Alarms.SetViewportTopRow(0, 0, 2)
        Me.fpSpreadLatest50Alarms.SetActiveViewport(0, -1, 0)
        '
        'fpSpreadLatest50Alarms_Sheet1
        '
        Me.fpSpreadLatest50Alarms_Sheet1.Reset()
        Me.fpSpreadLatest50Alarms_Sheet1.SheetName = "Sheet1"
        Me.fpSpreadLatest50Alarms_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    End Sub

End Class
