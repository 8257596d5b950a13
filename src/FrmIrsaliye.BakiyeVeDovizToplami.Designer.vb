Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions94 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject373 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject374 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject375 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject376 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions95 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject377 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject378 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject379 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject380 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions96 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject381 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject382 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject383 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject384 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions97 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject385 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject386 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject387 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject388 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions98 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject389 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject390 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject391 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject392 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions99 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject393 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject394 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject395 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject396 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions100 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject397 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject398 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject399 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject400 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions101 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject401 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject402 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject403 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject404 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions102 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject405 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject406 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject407 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject408 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions103 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject409 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject410 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject411 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject412 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        renkbeden1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions94, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject373, SerializableAppearanceObject374, SerializableAppearanceObject375, SerializableAppearanceObject376, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        '
        'renkbeden1
        '
        renkbeden1.Name = "renkbeden1"
        '
        'colIRSHARRB2
        '
        colIRSHARRB2.Caption = "Beden"
        colIRSHARRB2.ColumnEdit = renkbeden2
        colIRSHARRB2.FieldName = "IRSHARRB2"
        colIRSHARRB2.Name = "colIRSHARRB2"
        '
        'renkbeden2
        '
        renkbeden2.AutoHeight = False
        renkbeden2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions95, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject377, SerializableAppearanceObject378, SerializableAppearanceObject379, SerializableAppearanceObject380, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        renkbeden2.Name = "renkbeden2"
        '
        'colIRSHARRB3
        '
        colIRSHARRB3.Caption = "Desen"
        colIRSHARRB3.ColumnEdit = renkbeden3
        colIRSHARRB3.FieldName = "IRSHARRB3"
        colIRSHARRB3.Name = "colIRSHARRB3"
        '
        'renkbeden3
        '
        renkbeden3.AutoHeight = False
        renkbeden3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions96, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject381, SerializableAppearanceObject382, SerializableAppearanceObject383, SerializableAppearanceObject384, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        renkbeden3.Name = "renkbeden3"
        '
        'colIRSHARRB4
        '
        colIRSHARRB4.Caption = "Renk / Beden 4"
        colIRSHARRB4.ColumnEdit = renkbeden4
        colIRSHARRB4.FieldName = "IRSHARRB4"
        colIRSHARRB4.Name = "colIRSHARRB4"
        '
        'renkbeden4
        '
        renkbeden4.AutoHeight = False
        renkbeden4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions97, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject385, SerializableAppearanceObject386, SerializableAppearanceObject387, SerializableAppearanceObject388, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        renkbeden4.Name = "renkbeden4"
        '
        'colIRSHARRB5
        '
        colIRSHARRB5.Caption = "Renk / Beden 5"
        colIRSHARRB5.ColumnEdit = renkbeden5
        colIRSHARRB5.FieldName = "IRSHARRB5"
        colIRSHARRB5.Name = "colIRSHARRB5"
        '
        'renkbeden5
        '
        renkbeden5.AutoHeight = False
        renkbeden5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions98, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject389, SerializableAppearanceObject390, SerializableAppearanceObject391, SerializableAppearanceObject392, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        renkbeden5.Name = "renkbeden5"
        '
        'colIRSHARSATKOD
        '
        colIRSHARSATKOD.Caption = "Satıcı Kodu"
        colIRSHARSATKOD.ColumnEdit = saticikod
        colIRSHARSATKOD.FieldName = "IRSHARSATKOD"
        colIRSHARSATKOD.Name = "colIRSHARSATKOD"
        colIRSHARSATKOD.OptionsColumn.ShowInCustomizationForm = False
        '
        'saticikod
        '
        saticikod.AutoHeight = False
        saticikod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions99, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject393, SerializableAppearanceObject394, SerializableAppearanceObject395, SerializableAppearanceObject396, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        saticikod.Name = "saticikod"
        '
        'colIRSHARODEMEKOD
        '
        colIRSHARODEMEKOD.Caption = "Ödeme Kodu"
        colIRSHARODEMEKOD.ColumnEdit = odemekod
        colIRSHARODEMEKOD.FieldName = "IRSHARODEMEKOD"
        colIRSHARODEMEKOD.Name = "colIRSHARODEMEKOD"
        colIRSHARODEMEKOD.Visible = True
        colIRSHARODEMEKOD.VisibleIndex = 30
        colIRSHARODEMEKOD.Width = 123
        '
        'odemekod
        '
        odemekod.AutoHeight = False
        odemekod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions100, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject397, SerializableAppearanceObject398, SerializableAppearanceObject399, SerializableAppearanceObject400, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        odemekod.Name = "odemekod"
        '
        'colIRSHARMUHKOD
        '
        colIRSHARMUHKOD.Caption = "Muhasebe Kodu"
        colIRSHARMUHKOD.ColumnEdit = muhasebekod
        colIRSHARMUHKOD.FieldName = "IRSHARMUHKOD"
        colIRSHARMUHKOD.Name = "colIRSHARMUHKOD"
        colIRSHARMUHKOD.OptionsColumn.ShowInCustomizationForm = False
        '
        'muhasebekod
        '
        muhasebekod.AutoHeight = False
        muhasebekod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions101, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject401, SerializableAppearanceObject402, SerializableAppearanceObject403, SerializableAppearanceObject404, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        muhasebekod.Name = "muhasebekod"
        '
        'colIRSHAROTVORAN
        '
        colIRSHAROTVORAN.Caption = "ÖTV Oranı"
        colIRSHAROTVORAN.DisplayFormat.FormatString = "n2"
        colIRSHAROTVORAN.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAROTVORAN.FieldName = "IRSHAROTVORAN"
        colIRSHAROTVORAN.GroupFormat.FormatString = "n2"
        colIRSHAROTVORAN.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAROTVORAN.Name = "colIRSHAROTVORAN"
        colIRSHAROTVORAN.OptionsColumn.ShowInCustomizationForm = False
        colIRSHAROTVORAN.Width = 98
        '
        'colIRSHAROTVFIYAT
        '
        colIRSHAROTVFIYAT.Caption = "ÖTV Birim Tutarı"
        colIRSHAROTVFIYAT.FieldName = "IRSHAROTVFIYAT"
        colIRSHAROTVFIYAT.Name = "colIRSHAROTVFIYAT"
        colIRSHAROTVFIYAT.OptionsColumn.ShowInCustomizationForm = False
        colIRSHAROTVFIYAT.Width = 85
        '
        'colIRSHAREBTEN
        '
        colIRSHAREBTEN.Caption = "En"
        colIRSHAREBTEN.DisplayFormat.FormatString = "n2"
        colIRSHAREBTEN.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTEN.FieldName = "IRSHAREBTEN"
        colIRSHAREBTEN.GroupFormat.FormatString = "n2"
        colIRSHAREBTEN.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTEN.Name = "colIRSHAREBTEN"
        colIRSHAREBTEN.Visible = True
        colIRSHAREBTEN.VisibleIndex = 31
        '
        'colIRSHAREBTBOY
        '
        colIRSHAREBTBOY.Caption = "Boy "
        colIRSHAREBTBOY.DisplayFormat.FormatString = "n2"
        colIRSHAREBTBOY.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTBOY.FieldName = "IRSHAREBTBOY"
        colIRSHAREBTBOY.GroupFormat.FormatString = "n2"
        colIRSHAREBTBOY.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTBOY.Name = "colIRSHAREBTBOY"
        colIRSHAREBTBOY.Visible = True
        colIRSHAREBTBOY.VisibleIndex = 32
        colIRSHAREBTBOY.Width = 78
        '
        'colIRSHAREBTYUK
        '
        colIRSHAREBTYUK.Caption = "Yükseklik"
        colIRSHAREBTYUK.DisplayFormat.FormatString = "n2"
        colIRSHAREBTYUK.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTYUK.FieldName = "IRSHAREBTYUK"
        colIRSHAREBTYUK.GroupFormat.FormatString = "n2"
        colIRSHAREBTYUK.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTYUK.Name = "colIRSHAREBTYUK"
        '
        'colIRSHAREBTHCM
        '
        colIRSHAREBTHCM.Caption = "Hacim"
        colIRSHAREBTHCM.DisplayFormat.FormatString = "n2"
        colIRSHAREBTHCM.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTHCM.FieldName = "IRSHAREBTHCM"
        colIRSHAREBTHCM.Name = "colIRSHAREBTHCM"
        '
        'colIRSHAREBTAGR
        '
        colIRSHAREBTAGR.Caption = "Ağırlık"
        colIRSHAREBTAGR.DisplayFormat.FormatString = "n2"
        colIRSHAREBTAGR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHAREBTAGR.FieldName = "IRSHAREBTAGR"
        colIRSHAREBTAGR.Name = "colIRSHAREBTAGR"
        '
        'colIRSHARDOVKUR
        '
        colIRSHARDOVKUR.Caption = "Döviz Kuru"
        colIRSHARDOVKUR.DisplayFormat.FormatString = "n5"
        colIRSHARDOVKUR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARDOVKUR.FieldName = "IRSHARDOVKUR"
        colIRSHARDOVKUR.GroupFormat.FormatString = "n5"
        colIRSHARDOVKUR.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARDOVKUR.Name = "colIRSHARDOVKUR"
        colIRSHARDOVKUR.Visible = True
        colIRSHARDOVKUR.VisibleIndex = 14
        colIRSHARDOVKUR.Width = 67
        '
        'colIRSHAROTVVERKOD
        '
        colIRSHAROTVVERKOD.Caption = "ÖTV Vergi Kodu"
        colIRSHAROTVVERKOD.ColumnEdit = otvvergikod
        colIRSHAROTVVERKOD.FieldName = "IRSHAROTVVERKOD"
        colIRSHAROTVVERKOD.Name = "colIRSHAROTVVERKOD"
        colIRSHAROTVVERKOD.Visible = True
        colIRSHAROTVVERKOD.VisibleIndex = 33
        colIRSHAROTVVERKOD.Width = 112
        '
        'otvvergikod
        '
        otvvergikod.AutoHeight = False
        otvvergikod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions102, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject405, SerializableAppearanceObject406, SerializableAppearanceObject407, SerializableAppearanceObject408, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        otvvergikod.Name = "otvvergikod"
        '
        'colIRSHAREKVERGI
        '
        colIRSHAREKVERGI.Caption = "Ek Vergi"
        colIRSHAREKVERGI.FieldName = "IRSHAREKVERGI"
        colIRSHAREKVERGI.Name = "colIRSHAREKVERGI"
        '
        'colIRSHARDISKOD
        '
        colIRSHARDISKOD.Caption = "Dış Ticaret Dosya Kodu"
        colIRSHARDISKOD.FieldName = "IRSHARDISKOD"
        colIRSHARDISKOD.Name = "colIRSHARDISKOD"
        '
        'colIRSHARKDVMATRAH
        '
        colIRSHARKDVMATRAH.Caption = "KDV Matrahı"
        colIRSHARKDVMATRAH.DisplayFormat.FormatString = "n2"
        colIRSHARKDVMATRAH.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARKDVMATRAH.FieldName = "IRSHARKDVMATRAH"
        colIRSHARKDVMATRAH.GroupFormat.FormatString = "n2"
        colIRSHARKDVMATRAH.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARKDVMATRAH.Name = "colIRSHARKDVMATRAH"
        '
        'colIRSHAROZDESKOD4
        '
        colIRSHAROZDESKOD4.Name = "colIRSHAROZDESKOD4"
        colIRSHAROZDESKOD4.OptionsColumn.ShowInCustomizationForm = False
        '
        'colIRSHARTOPOTV
        '
        colIRSHARTOPOTV.Caption = "Toplam ÖTV"
        colIRSHARTOPOTV.DisplayFormat.FormatString = "n2"
        colIRSHARTOPOTV.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARTOPOTV.FieldName = "IRSHARTOPOTV"
        colIRSHARTOPOTV.GroupFormat.FormatString = "n2"
        colIRSHARTOPOTV.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARTOPOTV.Name = "colIRSHARTOPOTV"
        '
        'colIRSHARDIGERIND
        '
        colIRSHARDIGERIND.Caption = "Diğer İndirim"
        colIRSHARDIGERIND.DisplayFormat.FormatString = "n2"
        colIRSHARDIGERIND.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARDIGERIND.FieldName = "IRSHARDIGERIND"
        colIRSHARDIGERIND.GroupFormat.FormatString = "n2"
        colIRSHARDIGERIND.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARDIGERIND.Name = "colIRSHARDIGERIND"
        colIRSHARDIGERIND.OptionsColumn.ShowInCustomizationForm = False
        colIRSHARDIGERIND.Width = 134
        '
        'colIRSHARTOPLAMIND
        '
        colIRSHARTOPLAMIND.Caption = "Toplam İndirim"
        colIRSHARTOPLAMIND.DisplayFormat.FormatString = "n2"
        colIRSHARTOPLAMIND.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARTOPLAMIND.FieldName = "IRSHARTOPLAMIND"
        colIRSHARTOPLAMIND.GroupFormat.FormatString = "n2"
        colIRSHARTOPLAMIND.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARTOPLAMIND.Name = "colIRSHARTOPLAMIND"
        colIRSHARTOPLAMIND.OptionsColumn.ShowInCustomizationForm = False
        colIRSHARTOPLAMIND.Width = 102
        '
        'colIRSHARNETTUTAR
        '
        colIRSHARNETTUTAR.Caption = "Net Tutar"
        colIRSHARNETTUTAR.DisplayFormat.FormatString = "n2"
        colIRSHARNETTUTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARNETTUTAR.FieldName = "IRSHARNETTUTAR"
        colIRSHARNETTUTAR.GroupFormat.FormatString = "n2"
        colIRSHARNETTUTAR.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARNETTUTAR.Name = "colIRSHARNETTUTAR"
        colIRSHARNETTUTAR.OptionsColumn.ShowInCustomizationForm = False
        colIRSHARNETTUTAR.Visible = True
        colIRSHARNETTUTAR.VisibleIndex = 19
        colIRSHARNETTUTAR.Width = 156
        '
        'colIRSHARNETFIYAT
        '
        colIRSHARNETFIYAT.Caption = "Net Fiyat"
        colIRSHARNETFIYAT.DisplayFormat.FormatString = "n2"
        colIRSHARNETFIYAT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARNETFIYAT.FieldName = "IRSHARNETFIYAT"
        colIRSHARNETFIYAT.GroupFormat.FormatString = "n2"
        colIRSHARNETFIYAT.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARNETFIYAT.Name = "colIRSHARNETFIYAT"
        colIRSHARNETFIYAT.OptionsColumn.ShowInCustomizationForm = False
        colIRSHARNETFIYAT.Visible = True
        colIRSHARNETFIYAT.VisibleIndex = 18
        colIRSHARNETFIYAT.Width = 144
        '
        'colIRSHARAMBALAJ
        '
        colIRSHARAMBALAJ.Caption = "Ambalaj Türü"
        colIRSHARAMBALAJ.ColumnEdit = stkkod
        colIRSHARAMBALAJ.FieldName = "IRSHARAMBALAJ"
        colIRSHARAMBALAJ.Name = "colIRSHARAMBALAJ"
        colIRSHARAMBALAJ.Visible = True
        colIRSHARAMBALAJ.VisibleIndex = 10
        colIRSHARAMBALAJ.Width = 142
        '
        'colIRSHARAMBALAJMIK
        '
        colIRSHARAMBALAJMIK.Caption = "Ambalaj Miktarı"
        colIRSHARAMBALAJMIK.DisplayFormat.FormatString = "n2"
        colIRSHARAMBALAJMIK.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        colIRSHARAMBALAJMIK.FieldName = "IRSHARAMBALAJMIK"
        colIRSHARAMBALAJMIK.Name = "colIRSHARAMBALAJMIK"
        colIRSHARAMBALAJMIK.Visible = True
        colIRSHARAMBALAJMIK.VisibleIndex = 11
        colIRSHARAMBALAJMIK.Width = 113
        '
        'dovizkuru
        '
        dovizkuru.AutoHeight = False
        dovizkuru.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions103, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject409, SerializableAppearanceObject410, SerializableAppearanceObject411, SerializableAppearanceObject412, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        dovizkuru.Name = "dovizkuru"
        '
        'seckodtip
        '
        seckodtip.AutoHeight = False
        seckodtip.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seckodtip.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("id", "Name1", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("name", "Seçim Yapınız ...")})
        seckodtip.Name = "seckodtip"
        seckodtip.NullText = ""
        '
        'GroupControl4
        '
        GroupControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        GroupControl4.Controls.Add(XtraTabControl)
        GroupControl4.Controls.Add(GroupControl9)
        GroupControl4.Dock = DockStyle.Bottom
        GroupControl4.Location = New System.Drawing.Point(0, 580)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.ShowCaption = False
        GroupControl4.Size = New System.Drawing.Size(1650, 146)
        GroupControl4.TabIndex = 14
        GroupControl4.Text = "GroupControl4"
        '
        'XtraTabControl
        '
        XtraTabControl.Dock = DockStyle.Left
        XtraTabControl.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        XtraTabControl.Location = New System.Drawing.Point(0, 0)
        XtraTabControl.Name = "XtraTabControl"
        XtraTabControl.SelectedTabPage = tabCari
        XtraTabControl.Size = New System.Drawing.Size(540, 146)
        XtraTabControl.TabIndex = 2
        XtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {tabCari, tabUrun, tabNot})
        '
        'tabCari
        '
        tabCari.Controls.Add(UserCariBakiye1)
        tabCari.ImageOptions.Image = CType(resources.GetObject("tabCari.ImageOptions.Image"), System.Drawing.Image)
        tabCari.Name = "tabCari"
        tabCari.Size = New System.Drawing.Size(514, 144)
        '
        'UserCariBakiye1
        '
        UserCariBakiye1.Dock = DockStyle.Fill
        UserCariBakiye1.Location = New System.Drawing.Point(0, 0)
        UserCariBakiye1.Name = "UserCariBakiye1"
        UserCariBakiye1.Size = New System.Drawing.Size(514, 144)
        UserCariBakiye1.TabIndex = 0
        '
        'tabUrun
        '
        tabUrun.Controls.Add(UserStokBakiye1)
        tabUrun.ImageOptions.Image = CType(resources.GetObject("tabUrun.ImageOptions.Image"), System.Drawing.Image)
        tabUrun.Name = "tabUrun"
        tabUrun.Size = New System.Drawing.Size(514, 144)
        '
        'UserStokBakiye1
        '
        UserStokBakiye1.Dock = DockStyle.Fill
        UserStokBakiye1.Location = New System.Drawing.Point(0, 0)
        UserStokBakiye1.Name = "UserStokBakiye1"
        UserStokBakiye1.Size = New System.Drawing.Size(514, 144)
        UserStokBakiye1.TabIndex = 0
        '
        'tabNot
        '
        tabNot.Controls.Add(txtNot)
        tabNot.ImageOptions.Image = CType(resources.GetObject("tabNot.ImageOptions.Image"), System.Drawing.Image)
        tabNot.Name = "tabNot"
        tabNot.Size = New System.Drawing.Size(514, 144)
        '
        'txtNot
        '
        txtNot.Dock = DockStyle.Fill
        txtNot.Location = New System.Drawing.Point(0, 0)
        txtNot.Name = "txtNot"
        txtNot.Properties.MaxLength = 80
        txtNot.Size = New System.Drawing.Size(514, 144)
        txtNot.TabIndex = 1
        '
        'GroupControl9
        '
        GroupControl9.Controls.Add(GroupControl16)
        GroupControl9.Controls.Add(GroupControl15)
        GroupControl9.Dock = DockStyle.Right
        GroupControl9.Location = New System.Drawing.Point(1078, 0)
        GroupControl9.Name = "GroupControl9"
        GroupControl9.ShowCaption = False
        GroupControl9.Size = New System.Drawing.Size(572, 146)
        GroupControl9.TabIndex = 1
        GroupControl9.Text = "Fiş Toplamı"
        '
        'GroupControl16
        '
        GroupControl16.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl16.CaptionImageOptions.Image"), System.Drawing.Image)
        GroupControl16.CaptionLocation = DevExpress.Utils.Locations.Left
        GroupControl16.Controls.Add(LabelControl85)
        GroupControl16.Controls.Add(LabelControl127)
        GroupControl16.Controls.Add(LabelControl84)
        GroupControl16.Controls.Add(IRSFISGENTOPLAM2DOV)
        GroupControl16.Controls.Add(LabelControl86)
        GroupControl16.Controls.Add(IRSFISKDVTUTARI2DOV)
        GroupControl16.Controls.Add(LabelControl87)
        GroupControl16.Controls.Add(IRSFISMALTOP2DOV)
        GroupControl16.Controls.Add(IRSFISGENMASTOP2DOV)
        GroupControl16.Controls.Add(IRSFISINDTOPDOV)
        GroupControl16.Dock = DockStyle.Fill
        GroupControl16.Location = New System.Drawing.Point(2, 2)
        GroupControl16.Name = "GroupControl16"
        GroupControl16.Size = New System.Drawing.Size(280, 142)
        GroupControl16.TabIndex = 3
        GroupControl16.Text = "Döviz Toplamları"
        '
        'LabelControl85
        '
        LabelControl85.Location = New System.Drawing.Point(32, 60)
        LabelControl85.Name = "LabelControl85"
        LabelControl85.Size = New System.Drawing.Size(54, 13)
        LabelControl85.TabIndex = 4
        LabelControl85.Text = "Ara Toplam"
        '
        'LabelControl127
        '
        LabelControl127.Location = New System.Drawing.Point(32, 9)
        LabelControl127.Name = "LabelControl127"
        LabelControl127.Size = New System.Drawing.Size(90, 13)
        LabelControl127.TabIndex = 3
        LabelControl127.Text = "Ürün / Hizmet Top."
        '
        'LabelControl84
        '
        LabelControl84.Location = New System.Drawing.Point(32, 35)
        LabelControl84.Name = "LabelControl84"
        LabelControl84.Size = New System.Drawing.Size(71, 13)
        LabelControl84.TabIndex = 0
        LabelControl84.Text = "İndirim Toplamı"
        '
        'IRSFISGENTOPLAM2DOV
        '
        IRSFISGENTOPLAM2DOV.EnterMoveNextControl = True
        IRSFISGENTOPLAM2DOV.Location = New System.Drawing.Point(128, 110)
        IRSFISGENTOPLAM2DOV.Name = "IRSFISGENTOPLAM2DOV"
        IRSFISGENTOPLAM2DOV.Properties.Appearance.BackColor = System.Drawing.Color.White
        IRSFISGENTOPLAM2DOV.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        IRSFISGENTOPLAM2DOV.Properties.Appearance.Options.UseBackColor = True
        IRSFISGENTOPLAM2DOV.Properties.Appearance.Options.UseFont = True
        IRSFISGENTOPLAM2DOV.Properties.Appearance.Options.UseTextOptions = True
        IRSFISGENTOPLAM2DOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        IRSFISGENTOPLAM2DOV.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        IRSFISGENTOPLAM2DOV.Properties.AppearanceReadOnly.Options.UseForeColor = True
        IRSFISGENTOPLAM2DOV.Properties.DisplayFormat.FormatString = "N2"
        IRSFISGENTOPLAM2DOV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISGENTOPLAM2DOV.Properties.EditFormat.FormatString = "N2"
        IRSFISGENTOPLAM2DOV.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISGENTOPLAM2DOV.Properties.Mask.UseMaskAsDisplayFormat = True
        IRSFISGENTOPLAM2DOV.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        IRSFISGENTOPLAM2DOV.Properties.MaskSettings.Set("mask", "N2")
        IRSFISGENTOPLAM2DOV.Properties.NullText = "0,00"
        IRSFISGENTOPLAM2DOV.Properties.ReadOnly = True
        IRSFISGENTOPLAM2DOV.Size = New System.Drawing.Size(139, 24)
        IRSFISGENTOPLAM2DOV.TabIndex = 1
        '
        'LabelControl86
        '
        LabelControl86.Location = New System.Drawing.Point(32, 87)
        LabelControl86.Name = "LabelControl86"
        LabelControl86.Size = New System.Drawing.Size(49, 13)
        LabelControl86.TabIndex = 0
        LabelControl86.Text = "Kdv Tutarı"
        '
        'IRSFISKDVTUTARI2DOV
        '
        IRSFISKDVTUTARI2DOV.EnterMoveNextControl = True
        IRSFISKDVTUTARI2DOV.Location = New System.Drawing.Point(128, 84)
        IRSFISKDVTUTARI2DOV.Name = "IRSFISKDVTUTARI2DOV"
        IRSFISKDVTUTARI2DOV.Properties.Appearance.BackColor = System.Drawing.Color.White
        IRSFISKDVTUTARI2DOV.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        IRSFISKDVTUTARI2DOV.Properties.Appearance.Options.UseBackColor = True
        IRSFISKDVTUTARI2DOV.Properties.Appearance.Options.UseFont = True
        IRSFISKDVTUTARI2DOV.Properties.Appearance.Options.UseTextOptions = True
        IRSFISKDVTUTARI2DOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        IRSFISKDVTUTARI2DOV.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        IRSFISKDVTUTARI2DOV.Properties.AppearanceReadOnly.Options.UseForeColor = True
        IRSFISKDVTUTARI2DOV.Properties.DisplayFormat.FormatString = "N2"
        IRSFISKDVTUTARI2DOV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISKDVTUTARI2DOV.Properties.EditFormat.FormatString = "N2"
        IRSFISKDVTUTARI2DOV.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISKDVTUTARI2DOV.Properties.Mask.UseMaskAsDisplayFormat = True
        IRSFISKDVTUTARI2DOV.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        IRSFISKDVTUTARI2DOV.Properties.MaskSettings.Set("mask", "N2")
        IRSFISKDVTUTARI2DOV.Properties.NullText = "0,00"
        IRSFISKDVTUTARI2DOV.Properties.ReadOnly = True
        IRSFISKDVTUTARI2DOV.Size = New System.Drawing.Size(139, 24)
        IRSFISKDVTUTARI2DOV.TabIndex = 1
        '
        'LabelControl87
        '
        LabelControl87.Location = New System.Drawing.Point(32, 113)
        LabelControl87.Name = "LabelControl87"
        LabelControl87.Size = New System.Drawing.Size(64, 13)
        LabelControl87.TabIndex = 0
        LabelControl87.Text = "Genel Toplam"
        '
        'IRSFISMALTOP2DOV
        '
        IRSFISMALTOP2DOV.EnterMoveNextControl = True
        IRSFISMALTOP2DOV.Location = New System.Drawing.Point(128, 6)
        IRSFISMALTOP2DOV.MenuManager = BarManager1
        IRSFISMALTOP2DOV.Name = "IRSFISMALTOP2DOV"
        IRSFISMALTOP2DOV.Properties.Appearance.BackColor = System.Drawing.Color.White
        IRSFISMALTOP2DOV.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        IRSFISMALTOP2DOV.Properties.Appearance.Options.UseBackColor = True
        IRSFISMALTOP2DOV.Properties.Appearance.Options.UseFont = True
        IRSFISMALTOP2DOV.Properties.Appearance.Options.UseTextOptions = True
        IRSFISMALTOP2DOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        IRSFISMALTOP2DOV.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        IRSFISMALTOP2DOV.Properties.AppearanceReadOnly.Options.UseForeColor = True
        IRSFISMALTOP2DOV.Properties.DisplayFormat.FormatString = "N2"
        IRSFISMALTOP2DOV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISMALTOP2DOV.Properties.EditFormat.FormatString = "N2"
        IRSFISMALTOP2DOV.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISMALTOP2DOV.Properties.Mask.UseMaskAsDisplayFormat = True
        IRSFISMALTOP2DOV.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        IRSFISMALTOP2DOV.Properties.MaskSettings.Set("mask", "N2")
        IRSFISMALTOP2DOV.Properties.NullText = "0,00"
        IRSFISMALTOP2DOV.Properties.ReadOnly = True
        IRSFISMALTOP2DOV.Size = New System.Drawing.Size(139, 24)
        IRSFISMALTOP2DOV.TabIndex = 1
        '
        'IRSFISGENMASTOP2DOV
        '
        IRSFISGENMASTOP2DOV.EnterMoveNextControl = True
        IRSFISGENMASTOP2DOV.Location = New System.Drawing.Point(128, 58)
        IRSFISGENMASTOP2DOV.Name = "IRSFISGENMASTOP2DOV"
        IRSFISGENMASTOP2DOV.Properties.Appearance.BackColor = System.Drawing.Color.White
        IRSFISGENMASTOP2DOV.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        IRSFISGENMASTOP2DOV.Properties.Appearance.Options.UseBackColor = True
        IRSFISGENMASTOP2DOV.Properties.Appearance.Options.UseFont = True
        IRSFISGENMASTOP2DOV.Properties.Appearance.Options.UseTextOptions = True
        IRSFISGENMASTOP2DOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        IRSFISGENMASTOP2DOV.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        IRSFISGENMASTOP2DOV.Properties.AppearanceReadOnly.Options.UseForeColor = True
        IRSFISGENMASTOP2DOV.Properties.DisplayFormat.FormatString = "N2"
        IRSFISGENMASTOP2DOV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISGENMASTOP2DOV.Properties.EditFormat.FormatString = "N2"
        IRSFISGENMASTOP2DOV.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISGENMASTOP2DOV.Properties.Mask.UseMaskAsDisplayFormat = True
        IRSFISGENMASTOP2DOV.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        IRSFISGENMASTOP2DOV.Properties.MaskSettings.Set("mask", "N2")
        IRSFISGENMASTOP2DOV.Properties.NullText = "0,00"
        IRSFISGENMASTOP2DOV.Properties.ReadOnly = True
        IRSFISGENMASTOP2DOV.Size = New System.Drawing.Size(139, 24)
        IRSFISGENMASTOP2DOV.TabIndex = 1
        '
        'IRSFISINDTOPDOV
        '
        IRSFISINDTOPDOV.EnterMoveNextControl = True
        IRSFISINDTOPDOV.Location = New System.Drawing.Point(128, 32)
        IRSFISINDTOPDOV.Name = "IRSFISINDTOPDOV"
        IRSFISINDTOPDOV.Properties.Appearance.BackColor = System.Drawing.Color.White
        IRSFISINDTOPDOV.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        IRSFISINDTOPDOV.Properties.Appearance.Options.UseBackColor = True
        IRSFISINDTOPDOV.Properties.Appearance.Options.UseFont = True
        IRSFISINDTOPDOV.Properties.Appearance.Options.UseTextOptions = True
        IRSFISINDTOPDOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        IRSFISINDTOPDOV.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        IRSFISINDTOPDOV.Properties.AppearanceReadOnly.Options.UseForeColor = True
        IRSFISINDTOPDOV.Properties.DisplayFormat.FormatString = "N2"
        IRSFISINDTOPDOV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISINDTOPDOV.Properties.EditFormat.FormatString = "N2"
        IRSFISINDTOPDOV.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISINDTOPDOV.Properties.Mask.UseMaskAsDisplayFormat = True
        IRSFISINDTOPDOV.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        IRSFISINDTOPDOV.Properties.MaskSettings.Set("mask", "N2")
        IRSFISINDTOPDOV.Properties.NullText = "0,00"
        IRSFISINDTOPDOV.Properties.ReadOnly = True
        IRSFISINDTOPDOV.Size = New System.Drawing.Size(139, 24)
        IRSFISINDTOPDOV.TabIndex = 1
        '
        'GroupControl15
        '
        GroupControl15.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl15.CaptionImageOptions.Image"), System.Drawing.Image)
        GroupControl15.CaptionLocation = DevExpress.Utils.Locations.Left
        GroupControl15.Controls.Add(LabelControl83)
        GroupControl15.Controls.Add(LabelControl79)
        GroupControl15.Controls.Add(IRSFISGENTOPLAM2)
        GroupControl15.Controls.Add(LabelControl80)
        GroupControl15.Controls.Add(LabelControl81)
        GroupControl15.Controls.Add(IRSFISKDVTUTARI2)
        GroupControl15.Controls.Add(LabelControl82)
        GroupControl15.Controls.Add(IRSFISMALTOP2)
        GroupControl15.Controls.Add(IRSFISGENMASTOP2)
        GroupControl15.Controls.Add(IRSFISINDTOP)
        GroupControl15.Dock = DockStyle.Right
        GroupControl15.Location = New System.Drawing.Point(282, 2)
        GroupControl15.Name = "GroupControl15"
        GroupControl15.Size = New System.Drawing.Size(288, 142)
        GroupControl15.TabIndex = 2
        GroupControl15.Text = "Toplamlar"
        '
        'LabelControl83
        '
        LabelControl83.Location = New System.Drawing.Point(27, 9)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New System.Drawing.Size(90, 13)
        LabelControl83.TabIndex = 5
        LabelControl83.Text = "Ürün / Hizmet Top."
        '
        'LabelControl79
        '
        LabelControl79.Location = New System.Drawing.Point(27, 35)
        LabelControl79.Name = "LabelControl79"
        LabelControl79.Size = New System.Drawing.Size(71, 13)
        LabelControl79.TabIndex = 0
        LabelControl79.Text = "İndirim Toplamı"
        '
        'IRSFISGENTOPLAM2
        '
        IRSFISGENTOPLAM2.EnterMoveNextControl = True
        IRSFISGENTOPLAM2.Location = New System.Drawing.Point(131, 110)
        IRSFISGENTOPLAM2.Name = "IRSFISGENTOPLAM2"
        IRSFISGENTOPLAM2.Properties.Appearance.BackColor = System.Drawing.Color.White
        IRSFISGENTOPLAM2.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        IRSFISGENTOPLAM2.Properties.Appearance.Options.UseBackColor = True
        IRSFISGENTOPLAM2.Properties.Appearance.Options.UseFont = True
        IRSFISGENTOPLAM2.Properties.Appearance.Options.UseTextOptions = True
        IRSFISGENTOPLAM2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        IRSFISGENTOPLAM2.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        IRSFISGENTOPLAM2.Properties.AppearanceReadOnly.Options.UseForeColor = True
        IRSFISGENTOPLAM2.Properties.DisplayFormat.FormatString = "N2"
        IRSFISGENTOPLAM2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISGENTOPLAM2.Properties.EditFormat.FormatString = "N2"
        IRSFISGENTOPLAM2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        IRSFISGENTOPLAM2.Properties.Mask.UseMaskAsDisplayFormat = True
        IRSFISGENTOPLAM2.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        IRSFISGENTOPLAM2.Properties.MaskSettings.Set("mask", "N2")
        IRSFISGENTOPLAM2.Properties.NullText = "0,00"
        IRSFISGENTOPLAM2.Properties.ReadOnly = True
        IRSFISGENTOPLAM2.Size = New System.Drawing.Size(152, 24)
        IRSFISGENTOPLAM2.TabIndex = 1
        '
        'LabelControl80
        '
        LabelControl80.Location = New System.Drawing.Point(27, 61)
        LabelControl80.Name = "LabelControl80"
        LabelControl80.Size = New System.Drawing.Size(54, 13)
        LabelControl80.TabIndex = 0
        LabelControl80.Text = "Ara Toplam"
        '
        'LabelControl81
        '
        LabelControl81.Location = New System.Drawing.Point(27, 87)
        LabelControl81.Name = "LabelControl81"
        LabelControl81.Size = New System.Drawing.Size(49, 13)
        LabelControl81.TabIndex = 0
        LabelControl81.Text = "Kdv Tutarı"
        '
        'IRSFISKDVTUTARI2
        '
        IRSFISKDVTUTARI2.EnterMoveNextControl = True
        IRSFISKDVTUTARI2.Location = New System.Drawing.Point(131, 84)
        IRSFISKDVTUTARI2.Name = "IRSFISKDVTUTARI2"
        IRSFISKDVTUTARI2.Properties.Appearance.BackColor = System.Drawing.Color.White
        IRSFISKDVTUTARI2.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        IRSFISKDVTUTARI2.Properties.Appearance.Options.UseBackColor = True
        IRSFISKDVTUTARI2.Properties.Appearance.Options.UseFont = True
        IRSFISKDVTUTARI2.Properties.Appearance.Options.UseTextOptions = True
    End Sub

End Class
