Imports DevExpress.XtraEditors

Partial Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim ComboBoxCellType6 As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType14 As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType13 As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType15 As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType3 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType16 As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50",
            "1:00", "1:10", "1:20", "1:30", "1:40", "1:50",
            "2:00", "2:10", "2:20", "2:30", "2:40", "2:50",
            "3:00", "3:10", "3:20", "3:30", "3:40", "3:50",
            "4:00", "4:10", "4:20", "4:30", "4:40", "4:50",
            "5:00", "5:10", "5:20", "5:30", "5:40", "5:50",
            "6:00", "6:10", "6:20", "6:30", "6:40", "6:50",
            "7:00", "7:10", "7:20", "7:30", "7:40", "7:50",
            "8:00", "8:10", "8:20", "8:30", "8:40", "8:50",
            "9:00", "9:10", "9:20", "9:30", "9:40", "9:50",
            "10:00", "10:10", "10:20", "10:30", "10:40", "10:50",
            "11:00", "11:10", "11:20", "11:30", "11:40", "11:50",
            "12:00", "12:10", "12:20", "12:30", "12:40", "12:50",
            "13:00", "13:10", "13:20", "13:30", "13:40", "13:50",
            "14:00", "14:10", "14:20", "14:30", "14:40", "14:50",
            "15:00", "15:10", "15:20", "15:30", "15:40", "15:50",
            "16:00", "16:10", "16:20", "16:30", "16:40", "16:50",
            "17:00", "17:10", "17:20", "17:30", "17:40", "17:50",
            "18:00", "18:10", "18:20", "18:30", "18:40", "18:50",
            "19:00", "19:10", "19:20", "19:30", "19:40", "19:50",
            "20:00", "20:10", "20:20", "20:30", "20:40", "20:50",
            "21:00", "21:10", "21:20", "21:30", "21:40", "21:50",
            "22:00", "22:10", "22:20", "22:30", "22:40", "22:50",
            "23:00", "23:10", "23:20", "23:30", "23:40", "23:50",
            "NU"}
        fpSpreadDefrostSection_Sheet1.Cells.Get(6, 2).CellType = ComboBoxCellType6
        fpSpreadDefrostSection_Sheet1.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(6, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(6, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(6, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(6, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 0).Value = "Ld2"
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 1).Value = "Workday Defrost Start 2:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50",
            "1:00", "1:10", "1:20", "1:30", "1:40", "1:50",
            "2:00", "2:10", "2:20", "2:30", "2:40", "2:50",
            "3:00", "3:10", "3:20", "3:30", "3:40", "3:50",
            "4:00", "4:10", "4:20", "4:30", "4:40", "4:50",
            "5:00", "5:10", "5:20", "5:30", "5:40", "5:50",
            "6:00", "6:10", "6:20", "6:30", "6:40", "6:50",
            "7:00", "7:10", "7:20", "7:30", "7:40", "7:50",
            "8:00", "8:10", "8:20", "8:30", "8:40", "8:50",
            "9:00", "9:10", "9:20", "9:30", "9:40", "9:50",
            "10:00", "10:10", "10:20", "10:30", "10:40", "10:50",
            "11:00", "11:10", "11:20", "11:30", "11:40", "11:50",
            "12:00", "12:10", "12:20", "12:30", "12:40", "12:50",
            "13:00", "13:10", "13:20", "13:30", "13:40", "13:50",
            "14:00", "14:10", "14:20", "14:30", "14:40", "14:50",
            "15:00", "15:10", "15:20", "15:30", "15:40", "15:50",
            "16:00", "16:10", "16:20", "16:30", "16:40", "16:50",
            "17:00", "17:10", "17:20", "17:30", "17:40", "17:50",
            "18:00", "18:10", "18:20", "18:30", "18:40", "18:50",
            "19:00", "19:10", "19:20", "19:30", "19:40", "19:50",
            "20:00", "20:10", "20:20", "20:30", "20:40", "20:50",
            "21:00", "21:10", "21:20", "21:30", "21:40", "21:50",
            "22:00", "22:10", "22:20", "22:30", "22:40", "22:50",
            "23:00", "23:10", "23:20", "23:30", "23:40", "23:50",
            "NU"}
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 2).CellType = ComboBoxCellType14
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(7, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 0).Value = "Ld3"
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 1).Value = "Workday Defrost Start 3:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50",
            "1:00", "1:10", "1:20", "1:30", "1:40", "1:50",
            "2:00", "2:10", "2:20", "2:30", "2:40", "2:50",
            "3:00", "3:10", "3:20", "3:30", "3:40", "3:50",
            "4:00", "4:10", "4:20", "4:30", "4:40", "4:50",
            "5:00", "5:10", "5:20", "5:30", "5:40", "5:50",
            "6:00", "6:10", "6:20", "6:30", "6:40", "6:50",
            "7:00", "7:10", "7:20", "7:30", "7:40", "7:50",
            "8:00", "8:10", "8:20", "8:30", "8:40", "8:50",
            "9:00", "9:10", "9:20", "9:30", "9:40", "9:50",
            "10:00", "10:10", "10:20", "10:30", "10:40", "10:50",
            "11:00", "11:10", "11:20", "11:30", "11:40", "11:50",
            "12:00", "12:10", "12:20", "12:30", "12:40", "12:50",
            "13:00", "13:10", "13:20", "13:30", "13:40", "13:50",
            "14:00", "14:10", "14:20", "14:30", "14:40", "14:50",
            "15:00", "15:10", "15:20", "15:30", "15:40", "15:50",
            "16:00", "16:10", "16:20", "16:30", "16:40", "16:50",
            "17:00", "17:10", "17:20", "17:30", "17:40", "17:50",
            "18:00", "18:10", "18:20", "18:30", "18:40", "18:50",
            "19:00", "19:10", "19:20", "19:30", "19:40", "19:50",
            "20:00", "20:10", "20:20", "20:30", "20:40", "20:50",
            "21:00", "21:10", "21:20", "21:30", "21:40", "21:50",
            "22:00", "22:10", "22:20", "22:30", "22:40", "22:50",
            "23:00", "23:10", "23:20", "23:30", "23:40", "23:50",
            "NU"}
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 2).CellType = ComboBoxCellType13
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(8, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 0).Value = "Ld4"
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 1).Value = "Workday Defrost Start 4:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50",
            "1:00", "1:10", "1:20", "1:30", "1:40", "1:50",
            "2:00", "2:10", "2:20", "2:30", "2:40", "2:50",
            "3:00", "3:10", "3:20", "3:30", "3:40", "3:50",
            "4:00", "4:10", "4:20", "4:30", "4:40", "4:50",
            "5:00", "5:10", "5:20", "5:30", "5:40", "5:50",
            "6:00", "6:10", "6:20", "6:30", "6:40", "6:50",
            "7:00", "7:10", "7:20", "7:30", "7:40", "7:50",
            "8:00", "8:10", "8:20", "8:30", "8:40", "8:50",
            "9:00", "9:10", "9:20", "9:30", "9:40", "9:50",
            "10:00", "10:10", "10:20", "10:30", "10:40", "10:50",
            "11:00", "11:10", "11:20", "11:30", "11:40", "11:50",
            "12:00", "12:10", "12:20", "12:30", "12:40", "12:50",
            "13:00", "13:10", "13:20", "13:30", "13:40", "13:50",
            "14:00", "14:10", "14:20", "14:30", "14:40", "14:50",
            "15:00", "15:10", "15:20", "15:30", "15:40", "15:50",
            "16:00", "16:10", "16:20", "16:30", "16:40", "16:50",
            "17:00", "17:10", "17:20", "17:30", "17:40", "17:50",
            "18:00", "18:10", "18:20", "18:30", "18:40", "18:50",
            "19:00", "19:10", "19:20", "19:30", "19:40", "19:50",
            "20:00", "20:10", "20:20", "20:30", "20:40", "20:50",
            "21:00", "21:10", "21:20", "21:30", "21:40", "21:50",
            "22:00", "22:10", "22:20", "22:30", "22:40", "22:50",
            "23:00", "23:10", "23:20", "23:30", "23:40", "23:50",
            "NU"}
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 2).CellType = ComboBoxCellType1
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(9, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 0).Value = "Ld5"
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 1).Value = "Workday Defrost Start 5:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50",
            "1:00", "1:10", "1:20", "1:30", "1:40", "1:50",
            "2:00", "2:10", "2:20", "2:30", "2:40", "2:50",
            "3:00", "3:10", "3:20", "3:30", "3:40", "3:50",
            "4:00", "4:10", "4:20", "4:30", "4:40", "4:50",
            "5:00", "5:10", "5:20", "5:30", "5:40", "5:50",
            "6:00", "6:10", "6:20", "6:30", "6:40", "6:50",
            "7:00", "7:10", "7:20", "7:30", "7:40", "7:50",
            "8:00", "8:10", "8:20", "8:30", "8:40", "8:50",
            "9:00", "9:10", "9:20", "9:30", "9:40", "9:50",
            "10:00", "10:10", "10:20", "10:30", "10:40", "10:50",
            "11:00", "11:10", "11:20", "11:30", "11:40", "11:50",
            "12:00", "12:10", "12:20", "12:30", "12:40", "12:50",
            "13:00", "13:10", "13:20", "13:30", "13:40", "13:50",
            "14:00", "14:10", "14:20", "14:30", "14:40", "14:50",
            "15:00", "15:10", "15:20", "15:30", "15:40", "15:50",
            "16:00", "16:10", "16:20", "16:30", "16:40", "16:50",
            "17:00", "17:10", "17:20", "17:30", "17:40", "17:50",
            "18:00", "18:10", "18:20", "18:30", "18:40", "18:50",
            "19:00", "19:10", "19:20", "19:30", "19:40", "19:50",
            "20:00", "20:10", "20:20", "20:30", "20:40", "20:50",
            "21:00", "21:10", "21:20", "21:30", "21:40", "21:50",
            "22:00", "22:10", "22:20", "22:30", "22:40", "22:50",
            "23:00", "23:10", "23:20", "23:30", "23:40", "23:50",
            "NU"}
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 2).CellType = ComboBoxCellType7
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(10, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 0).Value = "Ld6"
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 1).Value = "Workday Defrost Start 6:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50",
            "1:00", "1:10", "1:20", "1:30", "1:40", "1:50",
            "2:00", "2:10", "2:20", "2:30", "2:40", "2:50",
            "3:00", "3:10", "3:20", "3:30", "3:40", "3:50",
            "4:00", "4:10", "4:20", "4:30", "4:40", "4:50",
            "5:00", "5:10", "5:20", "5:30", "5:40", "5:50",
            "6:00", "6:10", "6:20", "6:30", "6:40", "6:50",
            "7:00", "7:10", "7:20", "7:30", "7:40", "7:50",
            "8:00", "8:10", "8:20", "8:30", "8:40", "8:50",
            "9:00", "9:10", "9:20", "9:30", "9:40", "9:50",
            "10:00", "10:10", "10:20", "10:30", "10:40", "10:50",
            "11:00", "11:10", "11:20", "11:30", "11:40", "11:50",
            "12:00", "12:10", "12:20", "12:30", "12:40", "12:50",
            "13:00", "13:10", "13:20", "13:30", "13:40", "13:50",
            "14:00", "14:10", "14:20", "14:30", "14:40", "14:50",
            "15:00", "15:10", "15:20", "15:30", "15:40", "15:50",
            "16:00", "16:10", "16:20", "16:30", "16:40", "16:50",
            "17:00", "17:10", "17:20", "17:30", "17:40", "17:50",
            "18:00", "18:10", "18:20", "18:30", "18:40", "18:50",
            "19:00", "19:10", "19:20", "19:30", "19:40", "19:50",
            "20:00", "20:10", "20:20", "20:30", "20:40", "20:50",
            "21:00", "21:10", "21:20", "21:30", "21:40", "21:50",
            "22:00", "22:10", "22:20", "22:30", "22:40", "22:50",
            "23:00", "23:10", "23:20", "23:30", "23:40", "23:50",
            "NU"}
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 2).CellType = ComboBoxCellType15
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(11, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 0).Value = "MdF"
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 1).Value = "Maximum Length for Defrost:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FractionDenominatorDigits = 0
        NumberCellType3.MaximumValue = 255.0R
        NumberCellType3.MinimumValue = 0.0R
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 2).CellType = NumberCellType3
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(12, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 0).Value = "Sd1"
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 1).Value = "Holiday Defrost Start 1:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.Items = New String() {"0:00", "0:10", "0:20", "0:30", "0:40", "0:50",
            "1:00", "1:10", "1:20", "1:30", "1:40", "1:50",
            "2:00", "2:10", "2:20", "2:30", "2:40", "2:50",
            "3:00", "3:10", "3:20", "3:30", "3:40", "3:50",
            "4:00", "4:10", "4:20", "4:30", "4:40", "4:50",
            "5:00", "5:10", "5:20", "5:30", "5:40", "5:50",
            "6:00", "6:10", "6:20", "6:30", "6:40", "6:50",
            "7:00", "7:10", "7:20", "7:30", "7:40", "7:50",
            "8:00", "8:10", "8:20", "8:30", "8:40", "8:50",
            "9:00", "9:10", "9:20", "9:30", "9:40", "9:50",
            "10:00", "10:10", "10:20", "10:30", "10:40", "10:50",
            "11:00", "11:10", "11:20", "11:30", "11:40", "11:50",
            "12:00", "12:10", "12:20", "12:30", "12:40", "12:50",
            "13:00", "13:10", "13:20", "13:30", "13:40", "13:50",
            "14:00", "14:10", "14:20", "14:30", "14:40", "14:50",
            "15:00", "15:10", "15:20", "15:30", "15:40", "15:50",
            "16:00", "16:10", "16:20", "16:30", "16:40", "16:50",
            "17:00", "17:10", "17:20", "17:30", "17:40", "17:50",
            "18:00", "18:10", "18:20", "18:30", "18:40", "18:50",
            "19:00", "19:10", "19:20", "19:30", "19:40", "19:50",
            "20:00", "20:10", "20:20", "20:30", "20:40", "20:50",
            "21:00", "21:10", "21:20", "21:30", "21:40", "21:50",
            "22:00", "22:10", "22:20", "22:30", "22:40", "22:50",
            "23:00", "23:10", "23:20", "23:30", "23:40", "23:50",
            "NU"}
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 2).CellType = ComboBoxCellType16
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 3).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 3).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(13, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 0).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 0).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 0).Value = "Sd2"
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.FromArgb(60, 88, 119)
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 1).ForeColor = System.Drawing.Color.FromArgb(217, 228, 241)
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 1).Locked = True
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 1).Value = "Holiday Defrost Start 2:"
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpSpreadDefrostSection_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
    End Sub
End Class
