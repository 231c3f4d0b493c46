Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label592 = New System.Windows.Forms.Label()
        Me.Label593 = New System.Windows.Forms.Label()
        Me.Label594 = New System.Windows.Forms.Label()
        Me.Label595 = New System.Windows.Forms.Label()
        Me.Label596 = New System.Windows.Forms.Label()
        Me.tblpCombinedDIN2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label568 = New System.Windows.Forms.Label()
        Me.chkArtrayAddrCapable2 = New System.Windows.Forms.CheckBox()
        Me.cmbIndustryGroup2 = New System.Windows.Forms.ComboBox()
        Me.cmbECUInstance2 = New System.Windows.Forms.ComboBox()
        Me.cmbVehicleSystemInstance2 = New System.Windows.Forms.ComboBox()
        Me.txtVehicleSystem2 = New System.Windows.Forms.TextBox()
        Me.txtFunctionInstance2 = New System.Windows.Forms.TextBox()
        Me.txtMfgCode2 = New System.Windows.Forms.TextBox()
        Me.txtIdentityNumber2 = New System.Windows.Forms.TextBox()
        Me.txtFunction2 = New System.Windows.Forms.TextBox()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label591 = New System.Windows.Forms.Label()
        Me.numSupportPGNQty2 = New System.Windows.Forms.NumericUpDown()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtDeviceName1_2 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName2_2 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName3_2 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName4_2 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName5_2 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName6_2 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName7_2 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName8_2 = New System.Windows.Forms.TextBox()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label457 = New System.Windows.Forms.Label()
        Me.Label458 = New System.Windows.Forms.Label()
        Me.Label459 = New System.Windows.Forms.Label()
        Me.txtVIN2 = New System.Windows.Forms.TextBox()
        Me.txtJ1939Address2 = New System.Windows.Forms.TextBox()
        Me.tabDevice3forJ1939 = New System.Windows.Forms.TabPage()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label641 = New System.Windows.Forms.Label()
        Me.Label642 = New System.Windows.Forms.Label()
        Me.Label643 = New System.Windows.Forms.Label()
        Me.Label644 = New System.Windows.Forms.Label()
        Me.Label645 = New System.Windows.Forms.Label()
        Me.tblpCombinedDIN3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label613 = New System.Windows.Forms.Label()
        Me.Label614 = New System.Windows.Forms.Label()
        Me.Label615 = New System.Windows.Forms.Label()
        Me.Label616 = New System.Windows.Forms.Label()
        Me.Label617 = New System.Windows.Forms.Label()
        Me.Label618 = New System.Windows.Forms.Label()
        Me.Label619 = New System.Windows.Forms.Label()
        Me.Label620 = New System.Windows.Forms.Label()
        Me.Label621 = New System.Windows.Forms.Label()
        Me.Label622 = New System.Windows.Forms.Label()
        Me.Label623 = New System.Windows.Forms.Label()
        Me.Label624 = New System.Windows.Forms.Label()
        Me.Label625 = New System.Windows.Forms.Label()
        Me.Label626 = New System.Windows.Forms.Label()
        Me.tblpSupportedPGN3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label569 = New System.Windows.Forms.Label()
        Me.chkArtrayAddrCapable3 = New System.Windows.Forms.CheckBox()
        Me.cmbIndustryGroup3 = New System.Windows.Forms.ComboBox()
        Me.cmbECUInstance3 = New System.Windows.Forms.ComboBox()
        Me.cmbVehicleSystemInstance3 = New System.Windows.Forms.ComboBox()
        Me.txtVehicleSystem3 = New System.Windows.Forms.TextBox()
        Me.txtFunctionInstance3 = New System.Windows.Forms.TextBox()
        Me.txtMfgCode3 = New System.Windows.Forms.TextBox()
        Me.txtIdentityNumber3 = New System.Windows.Forms.TextBox()
        Me.txtFunction3 = New System.Windows.Forms.TextBox()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.Label270 = New System.Windows.Forms.Label()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label611 = New System.Windows.Forms.Label()
        Me.numSupportPGNQty3 = New System.Windows.Forms.NumericUpDown()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtDeviceName1_3 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName2_3 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName3_3 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName4_3 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName5_3 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName6_3 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName7_3 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName8_3 = New System.Windows.Forms.TextBox()
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label460 = New System.Windows.Forms.Label()
        Me.Label461 = New System.Windows.Forms.Label()
        Me.Label462 = New System.Windows.Forms.Label()
        Me.txtVIN3 = New System.Windows.Forms.TextBox()
        Me.txtJ1939Address3 = New System.Windows.Forms.TextBox()
        Me.tabDevice4forJ1939 = New System.Windows.Forms.TabPage()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label646 = New System.Windows.Forms.Label()
        Me.Label647 = New System.Windows.Forms.Label()
        Me.Label648 = New System.Windows.Forms.Label()
        Me.Label649 = New System.Windows.Forms.Label()
        Me.Label650 = New System.Windows.Forms.Label()
        Me.tblpCombinedDIN4 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label627 = New System.Windows.Forms.Label()
        Me.Label628 = New System.Windows.Forms.Label()
        Me.Label629 = New System.Windows.Forms.Label()
        Me.Label630 = New System.Windows.Forms.Label()
        Me.Label631 = New System.Windows.Forms.Label()
        Me.Label632 = New System.Windows.Forms.Label()
        Me.Label633 = New System.Windows.Forms.Label()
        Me.Label634 = New System.Windows.Forms.Label()
        Me.Label635 = New System.Windows.Forms.Label()
        Me.Label636 = New System.Windows.Forms.Label()
        Me.Label637 = New System.Windows.Forms.Label()
        Me.Label638 = New System.Windows.Forms.Label()
        Me.Label639 = New System.Windows.Forms.Label()
        Me.Label640 = New System.Windows.Forms.Label()
        Me.tblpSupportedPGN4 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label570 = New System.Windows.Forms.Label()
        Me.chkArtrayAddrCapable4 = New System.Windows.Forms.CheckBox()
        Me.cmbIndustryGroup4 = New System.Windows.Forms.ComboBox()
        Me.cmbECUInstance4 = New System.Windows.Forms.ComboBox()
        Me.cmbVehicleSystemInstance4 = New System.Windows.Forms.ComboBox()
        Me.txtVehicleSystem4 = New System.Windows.Forms.TextBox()
        Me.txtFunctionInstance4 = New System.Windows.Forms.TextBox()
        Me.txtMfgCode4 = New System.Windows.Forms.TextBox()
        Me.txtIdentityNumber4 = New System.Windows.Forms.TextBox()
        Me.txtFunction4 = New System.Windows.Forms.TextBox()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label612 = New System.Windows.Forms.Label()
        Me.numSupportPGNQty4 = New System.Windows.Forms.NumericUpDown()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtDeviceName1_4 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName2_4 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName3_4 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName4_4 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName5_4 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName6_4 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName7_4 = New System.Windows.Forms.TextBox()
        Me.txtDeviceName8_4 = New System.Windows.Forms.TextBox()
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label463 = New System.Windows.Forms.Label()
        Me.Label464 = New System.Windows.Forms.Label()
        Me.Label465 = New System.Windows.Forms.Label()
        Me.txtVIN4 = New System.Windows.Forms.TextBox()
        Me.txtJ1939Address4 = New System.Windows.Forms.TextBox()
        Me.tabDevice1forCANOpen = New System.Windows.Forms.TabPage()
        Me.Label466 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.chkTPDO8_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO7_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO6_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO5_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO4_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO3_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO16_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO15_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO14_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO13_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO12_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO11_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO10_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO9_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO2_HW1 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO1_HW1 = New System.Windows.Forms.CheckBox()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label323 = New System.Windows.Forms.Label()
        Me.txtTPDO16_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtTPDO8_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label324 = New System.Windows.Forms.Label()
        Me.txtTPDO15_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label325 = New System.Windows.Forms.Label()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.txtTPDO7_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtTPDO14_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.txtTPDO6_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtTPDO13_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label329 = New System.Windows.Forms.Label()
        Me.txtTPDO9_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtTPDO5_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label330 = New System.Windows.Forms.Label()
        Me.txtTPDO1_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtTPDO10_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label331 = New System.Windows.Forms.Label()
        Me.Label332 = New System.Windows.Forms.Label()
        Me.txtTPDO2_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtTPDO11_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label334 = New System.Windows.Forms.Label()
        Me.txtTPDO3_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtTPDO12_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label336 = New System.Windows.Forms.Label()
        Me.txtTPDO4_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label337 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label307 = New System.Windows.Forms.Label()
        Me.txtRPDO16_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtRPDO8_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label320 = New System.Windows.Forms.Label()
        Me.txtRPDO15_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label319 = New System.Windows.Forms.Label()
        Me.txtRPDO7_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtRPDO14_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label308 = New System.Windows.Forms.Label()
        Me.Label318 = New System.Windows.Forms.Label()
        Me.txtRPDO6_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtRPDO13_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label309 = New System.Windows.Forms.Label()
        Me.txtRPDO9_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtRPDO5_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label317 = New System.Windows.Forms.Label()
        Me.txtRPDO1_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtRPDO10_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label316 = New System.Windows.Forms.Label()
        Me.txtRPDO2_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtRPDO11_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label311 = New System.Windows.Forms.Label()
        Me.Label315 = New System.Windows.Forms.Label()
        Me.txtRPDO3_COBID1 = New System.Windows.Forms.TextBox()
        Me.txtRPDO12_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label312 = New System.Windows.Forms.Label()
        Me.Label314 = New System.Windows.Forms.Label()
        Me.txtRPDO4_COBID1 = New System.Windows.Forms.TextBox()
        Me.Label313 = New System.Windows.Forms.Label()
        Me.cmbTPDO_QTY1 = New System.Windows.Forms.ComboBox()
        Me.Label467 = New System.Windows.Forms.Label()
        Me.cmbRPDO_QTY1 = New System.Windows.Forms.ComboBox()
        Me.Label305 = New System.Windows.Forms.Label()
        Me.txtNodeID1 = New System.Windows.Forms.TextBox()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.tabDevice2forCANOpen = New System.Windows.Forms.TabPage()
        Me.Label340 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.chkTPDO8_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO7_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO6_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO5_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO4_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO3_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO16_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO15_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO14_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO13_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO12_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO11_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO10_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO9_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO2_HW2 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO1_HW2 = New System.Windows.Forms.CheckBox()
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label344 = New System.Windows.Forms.Label()
        Me.txtTPDO16_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtTPDO8_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label345 = New System.Windows.Forms.Label()
        Me.txtTPDO15_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label346 = New System.Windows.Forms.Label()
        Me.Label347 = New System.Windows.Forms.Label()
        Me.txtTPDO7_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtTPDO14_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label348 = New System.Windows.Forms.Label()
        Me.Label349 = New System.Windows.Forms.Label()
        Me.txtTPDO6_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtTPDO13_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label350 = New System.Windows.Forms.Label()
        Me.txtTPDO9_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtTPDO5_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label351 = New System.Windows.Forms.Label()
        Me.txtTPDO1_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtTPDO10_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label353 = New System.Windows.Forms.Label()
        Me.txtTPDO2_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtTPDO11_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label354 = New System.Windows.Forms.Label()
        Me.Label355 = New System.Windows.Forms.Label()
        Me.txtTPDO3_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtTPDO12_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label356 = New System.Windows.Forms.Label()
        Me.Label357 = New System.Windows.Forms.Label()
        Me.txtTPDO4_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label358 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label359 = New System.Windows.Forms.Label()
        Me.Label360 = New System.Windows.Forms.Label()
        Me.txtRPDO16_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtRPDO8_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label361 = New System.Windows.Forms.Label()
        Me.txtRPDO15_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label362 = New System.Windows.Forms.Label()
        Me.Label363 = New System.Windows.Forms.Label()
        Me.txtRPDO7_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtRPDO14_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label364 = New System.Windows.Forms.Label()
        Me.Label365 = New System.Windows.Forms.Label()
        Me.txtRPDO6_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtRPDO13_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label366 = New System.Windows.Forms.Label()
        Me.txtRPDO9_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtRPDO5_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label367 = New System.Windows.Forms.Label()
        Me.txtRPDO1_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtRPDO10_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label368 = New System.Windows.Forms.Label()
        Me.Label369 = New System.Windows.Forms.Label()
        Me.txtRPDO2_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtRPDO11_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label371 = New System.Windows.Forms.Label()
        Me.txtRPDO3_COBID2 = New System.Windows.Forms.TextBox()
        Me.txtRPDO12_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label372 = New System.Windows.Forms.Label()
        Me.Label373 = New System.Windows.Forms.Label()
        Me.txtRPDO4_COBID2 = New System.Windows.Forms.TextBox()
        Me.Label374 = New System.Windows.Forms.Label()
        Me.cmbTPDO_QTY2 = New System.Windows.Forms.ComboBox()
        Me.Label375 = New System.Windows.Forms.Label()
        Me.cmbRPDO_QTY2 = New System.Windows.Forms.ComboBox()
        Me.Label468 = New System.Windows.Forms.Label()
        Me.txtNodeID2 = New System.Windows.Forms.TextBox()
        Me.Label469 = New System.Windows.Forms.Label()
        Me.tabDevice3forCANOpen = New System.Windows.Forms.TabPage()
        Me.Label376 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.chkTPDO8_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO7_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO6_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO5_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO4_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO3_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO16_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO15_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO14_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO13_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO12_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO11_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO10_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO9_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO2_HW3 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO1_HW3 = New System.Windows.Forms.CheckBox()
        Me.Label379 = New System.Windows.Forms.Label()
        Me.Label380 = New System.Windows.Forms.Label()
        Me.txtTPDO16_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtTPDO8_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label381 = New System.Windows.Forms.Label()
        Me.txtTPDO15_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label382 = New System.Windows.Forms.Label()
        Me.Label383 = New System.Windows.Forms.Label()
        Me.txtTPDO7_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtTPDO14_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label384 = New System.Windows.Forms.Label()
        Me.Label385 = New System.Windows.Forms.Label()
        Me.txtTPDO6_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtTPDO13_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label386 = New System.Windows.Forms.Label()
        Me.txtTPDO9_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtTPDO5_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label387 = New System.Windows.Forms.Label()
        Me.txtTPDO1_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtTPDO10_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label388 = New System.Windows.Forms.Label()
        Me.Label389 = New System.Windows.Forms.Label()
        Me.txtTPDO2_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtTPDO11_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label390 = New System.Windows.Forms.Label()
        Me.Label391 = New System.Windows.Forms.Label()
        Me.txtTPDO3_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtTPDO12_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label392 = New System.Windows.Forms.Label()
        Me.Label393 = New System.Windows.Forms.Label()
        Me.txtTPDO4_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label394 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label395 = New System.Windows.Forms.Label()
        Me.Label396 = New System.Windows.Forms.Label()
        Me.txtRPDO16_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtRPDO8_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label397 = New System.Windows.Forms.Label()
        Me.txtRPDO15_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label398 = New System.Windows.Forms.Label()
        Me.Label399 = New System.Windows.Forms.Label()
        Me.txtRPDO7_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtRPDO14_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label400 = New System.Windows.Forms.Label()
        Me.Label401 = New System.Windows.Forms.Label()
        Me.txtRPDO6_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtRPDO13_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label402 = New System.Windows.Forms.Label()
        Me.txtRPDO9_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtRPDO5_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label403 = New System.Windows.Forms.Label()
        Me.txtRPDO1_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtRPDO10_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label404 = New System.Windows.Forms.Label()
        Me.Label405 = New System.Windows.Forms.Label()
        Me.txtRPDO2_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtRPDO11_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label406 = New System.Windows.Forms.Label()
        Me.Label407 = New System.Windows.Forms.Label()
        Me.txtRPDO3_COBID3 = New System.Windows.Forms.TextBox()
        Me.txtRPDO12_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label408 = New System.Windows.Forms.Label()
        Me.Label409 = New System.Windows.Forms.Label()
        Me.txtRPDO4_COBID3 = New System.Windows.Forms.TextBox()
        Me.Label410 = New System.Windows.Forms.Label()
        Me.cmbTPDO_QTY3 = New System.Windows.Forms.ComboBox()
        Me.Label411 = New System.Windows.Forms.Label()
        Me.cmbRPDO_QTY3 = New System.Windows.Forms.ComboBox()
        Me.Label470 = New System.Windows.Forms.Label()
        Me.txtNodeID3 = New System.Windows.Forms.TextBox()
        Me.Label471 = New System.Windows.Forms.Label()
        Me.tabDevice4forCANOpen = New System.Windows.Forms.TabPage()
        Me.Label412 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.chkTPDO8_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO7_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO6_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO5_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO4_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO3_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO16_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO15_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO14_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO13_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO12_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO11_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO10_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO9_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO2_HW4 = New System.Windows.Forms.CheckBox()
        Me.chkTPDO1_HW4 = New System.Windows.Forms.CheckBox()
        Me.Label415 = New System.Windows.Forms.Label()
        Me.Label416 = New System.Windows.Forms.Label()
        Me.txtTPDO16_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtTPDO8_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label417 = New System.Windows.Forms.Label()
        Me.txtTPDO15_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label418 = New System.Windows.Forms.Label()
        Me.Label419 = New System.Windows.Forms.Label()
        Me.txtTPDO7_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtTPDO14_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label420 = New System.Windows.Forms.Label()
        Me.Label421 = New System.Windows.Forms.Label()
        Me.txtTPDO6_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtTPDO13_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label422 = New System.Windows.Forms.Label()
        Me.txtTPDO9_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtTPDO5_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label423 = New System.Windows.Forms.Label()
        Me.txtTPDO1_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtTPDO10_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label424 = New System.Windows.Forms.Label()
        Me.Label425 = New System.Windows.Forms.Label()
        Me.txtTPDO2_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtTPDO11_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label426 = New System.Windows.Forms.Label()
        Me.Label427 = New System.Windows.Forms.Label()
        Me.txtTPDO3_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtTPDO12_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label428 = New System.Windows.Forms.Label()
        Me.Label429 = New System.Windows.Forms.Label()
        Me.txtTPDO4_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label430 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label431 = New System.Windows.Forms.Label()
        Me.Label432 = New System.Windows.Forms.Label()
        Me.txtRPDO16_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtRPDO8_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label433 = New System.Windows.Forms.Label()
        Me.txtRPDO15_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label434 = New System.Windows.Forms.Label()
        Me.Label435 = New System.Windows.Forms.Label()
        Me.txtRPDO7_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtRPDO14_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label436 = New System.Windows.Forms.Label()
        Me.Label437 = New System.Windows.Forms.Label()
        Me.txtRPDO6_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtRPDO13_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label438 = New System.Windows.Forms.Label()
        Me.txtRPDO9_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtRPDO5_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label439 = New System.Windows.Forms.Label()
        Me.txtRPDO1_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtRPDO10_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label440 = New System.Windows.Forms.Label()
        Me.Label441 = New System.Windows.Forms.Label()
        Me.txtRPDO2_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtRPDO11_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label442 = New System.Windows.Forms.Label()
        Me.Label443 = New System.Windows.Forms.Label()
        Me.txtRPDO3_COBID4 = New System.Windows.Forms.TextBox()
        Me.txtRPDO12_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label444 = New System.Windows.Forms.Label()
        Me.Label445 = New System.Windows.Forms.Label()
        Me.txtRPDO4_COBID4 = New System.Windows.Forms.TextBox()
        Me.Label446 = New System.Windows.Forms.Label()
        Me.cmbTPDO_QTY4 = New System.Windows.Forms.ComboBox()
        Me.Label447 = New System.Windows.Forms.Label()
        Me.cmbRPDO_QTY4 = New System.Windows.Forms.ComboBox()
        Me.Label472 = New System.Windows.Forms.Label()
        Me.txtNodeID4 = New System.Windows.Forms.TextBox()
        Me.Label473 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabInputs.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.tblLayoutDiscrete2.SuspendLayout()
        Me.tblLayoutDiscrete1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tabFaultWarning.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabCANBUSFilter.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutCANFilter.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabDevice1forCANBUS.SuspendLayout()
        CType(Me.numReceivedCANID_Qty1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox25.SuspendLayout()
        CType(Me.numTxWatchdogDLC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox24.SuspendLayout()
        CType(Me.numRxWatchdogDLC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.tabDevice2forCANBUS.SuspendLayout()
        CType(Me.numReceivedCANID_Qty2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox27.SuspendLayout()
        CType(Me.numTxWatchdogDLC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox28.SuspendLayout()
        CType(Me.numRxWatchdogDLC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.tabDevice3forCANBUS.SuspendLayout()
        CType(Me.numReceivedCANID_Qty3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        CType(Me.numTxWatchdogDLC3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        CType(Me.numRxWatchdogDLC3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.tabDevice4forCANBUS.SuspendLayout()
        CType(Me.numReceivedCANID_Qty4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox31.SuspendLayout()
        CType(Me.numTxWatchdogDLC4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox32.SuspendLayout()
        CType(Me.numRxWatchdogDLC4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.tabDevice1forJ1939.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.numSupportPGNQty1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox34.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tabDevice2forJ1939.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.numSupportPGNQty2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.tabDevice3forJ1939.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.numSupportPGNQty3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.tabDevice4forJ1939.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer9.Panel1.SuspendLayout()
        Me.SplitContainer9.Panel2.SuspendLayout()
        Me.SplitContainer9.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.numSupportPGNQty4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.tabDevice1forCANOpen.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.tabDevice2forCANOpen.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.tabDevice3forCANOpen.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.tabDevice4forCANOpen.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnPrevious, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(273, 445)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(242, 26)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(167, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 20)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Next"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(6, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 20)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPrevious.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPrevious.Location = New System.Drawing.Point(86, 3)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(67, 20)
        Me.btnPrevious.TabIndex = 1
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabGeneral)
        Me.TabControl1.Controls.Add(Me.tabInputs)
        Me.TabControl1.Controls.Add(Me.tabFaultWarning)
        Me.TabControl1.Controls.Add(Me.tabCANBUSFilter)
        Me.TabControl1.Controls.Add(Me.tabDevice1forCANBUS)
        Me.TabControl1.Controls.Add(Me.tabDevice2forCANBUS)
        Me.TabControl1.Controls.Add(Me.tabDevice3forCANBUS)
        Me.TabControl1.Controls.Add(Me.tabDevice4forCANBUS)
        Me.TabControl1.Controls.Add(Me.tabDevice1forJ1939)
        Me.TabControl1.Controls.Add(Me.tabDevice2forJ1939)
        Me.TabControl1.Controls.Add(Me.tabDevice3forJ1939)
        Me.TabControl1.Controls.Add(Me.tabDevice4forJ1939)
        Me.TabControl1.Controls.Add(Me.tabDevice1forCANOpen)
        Me.TabControl1.Controls.Add(Me.tabDevice2forCANOpen)
        Me.TabControl1.Controls.Add(Me.tabDevice3forCANOpen)
        Me.TabControl1.Controls.Add(Me.tabDevice4forCANOpen)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(835, 442)
        Me.TabControl1.TabIndex = 1
        '
        'tabGeneral
        '
        Me.tabGeneral.AllowDrop = True
        Me.tabGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.tabGeneral.Controls.Add(Me.Label450)
        Me.tabGeneral.Controls.Add(Me.Label448)
        Me.tabGeneral.Controls.Add(Me.Label10)
        Me.tabGeneral.Controls.Add(Me.txtCANBUSBaudRate)
        Me.tabGeneral.Controls.Add(Me.Label3)
        Me.tabGeneral.Controls.Add(Me.chkUseTerminator)
        Me.tabGeneral.Controls.Add(Me.cmbProtocol)
        Me.tabGeneral.Controls.Add(Me.cmbDeviceQty)
        Me.tabGeneral.Controls.Add(Me.Label2)
        Me.tabGeneral.Controls.Add(Me.GroupBox1)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(827, 416)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        '
        'Label450
        '
        Me.Label450.AutoSize = True
        Me.Label450.Location = New System.Drawing.Point(53, 149)
        Me.Label450.Name = "Label450"
        Me.Label450.Size = New System.Drawing.Size(98, 13)
        Me.Label450.TabIndex = 29
        Me.Label450.Text = "Supported Protocol"
        '
        'Label448
        '
        Me.Label448.AutoSize = True
        Me.Label448.Location = New System.Drawing.Point(53, 43)
        Me.Label448.Name = "Label448"
        Me.Label448.Size = New System.Drawing.Size(86, 13)
        Me.Label448.TabIndex = 28
        Me.Label448.Text = "General settings:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(243, 211)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "bits/Sec"
        '
        'txtCANBUSBaudRate
        '
        Me.txtCANBUSBaudRate.Location = New System.Drawing.Point(167, 208)
        Me.txtCANBUSBaudRate.Name = "txtCANBUSBaudRate"
        Me.txtCANBUSBaudRate.Size = New System.Drawing.Size(75, 20)
        Me.txtCANBUSBaudRate.TabIndex = 26
        Me.txtCANBUSBaudRate.Text = "250K"
        Me.txtCANBUSBaudRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "CAN BUS Baud Rate:"
        '
        'chkUseTerminator
        '
        Me.chkUseTerminator.AutoSize = True
        Me.chkUseTerminator.Location = New System.Drawing.Point(361, 210)
        Me.chkUseTerminator.Name = "chkUseTerminator"
        Me.chkUseTerminator.Size = New System.Drawing.Size(197, 17)
        Me.chkUseTerminator.TabIndex = 24
        Me.chkUseTerminator.Text = "Use CAN Bus Teminator Resistance"
        Me.chkUseTerminator.UseVisualStyleBackColor = True
        '
        'cmbProtocol
        '
        Me.cmbProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtocol.FormattingEnabled = True
        Me.cmbProtocol.Items.AddRange(New Object() {"CAN Bus", "J1939", "CANOpen"})
        Me.cmbProtocol.Location = New System.Drawing.Point(167, 141)
        Me.cmbProtocol.Name = "cmbProtocol"
        Me.cmbProtocol.Size = New System.Drawing.Size(123, 21)
        Me.cmbProtocol.TabIndex = 7
        '
        'cmbDeviceQty
        '
        Me.cmbDeviceQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeviceQty.FormattingEnabled = True
        Me.cmbDeviceQty.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbDeviceQty.Location = New System.Drawing.Point(477, 88)
        Me.cmbDeviceQty.Name = "cmbDeviceQty"
        Me.cmbDeviceQty.Size = New System.Drawing.Size(81, 21)
        Me.cmbDeviceQty.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(377, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Device Quantities:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbComPort)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(46, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 46)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PC Communication for Device Settings and Monitor"
        '
        'cmbComPort
        '
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.FormattingEnabled = True
        Me.cmbComPort.Location = New System.Drawing.Point(163, 19)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(68, 21)
        Me.cmbComPort.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbComPort, "Select USB Com Port Name which connected to CAN BUS Simulator")
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(6, 18)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(92, 25)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search COM"
        Me.ToolTip1.SetToolTip(Me.btnSearch, "Get all Com Port Names in this PC")
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(104, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Com Port:"
        '
        'tabInputs
        '
        Me.tabInputs.BackColor = System.Drawing.SystemColors.Control
        Me.tabInputs.Controls.Add(Me.GroupBox11)
        Me.tabInputs.Controls.Add(Me.GroupBox3)
        Me.tabInputs.Location = New System.Drawing.Point(4, 22)
        Me.tabInputs.Name = "tabInputs"
        Me.tabInputs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInputs.Size = New System.Drawing.Size(827, 416)
        Me.tabInputs.TabIndex = 1
        Me.tabInputs.Text = "Inputs"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.tblLayoutDiscrete2)
        Me.GroupBox11.Controls.Add(Me.tblLayoutDiscrete1)
        Me.GroupBox11.Controls.Add(Me.cmbDigitalInputQty)
        Me.GroupBox11.Controls.Add(Me.Label98)
        Me.GroupBox11.Location = New System.Drawing.Point(9, 240)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(800, 167)
        Me.GroupBox11.TabIndex = 18
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Discrete Inputs"
        '
        'tblLayoutDiscrete2
        '
        Me.tblLayoutDiscrete2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblLayoutDiscrete2.ColumnCount = 2
        Me.tblLayoutDiscrete2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblLayoutDiscrete2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.tblLayoutDiscrete2.Controls.Add(Me.Label202, 1, 0)
        Me.tblLayoutDiscrete2.Controls.Add(Me.Label16, 0, 0)
        Me.tblLayoutDiscrete2.Controls.Add(Me.Label205, 0, 1)
        Me.tblLayoutDiscrete2.Controls.Add(Me.Label206, 0, 2)
        Me.tblLayoutDiscrete2.Controls.Add(Me.Label207, 0, 3)
        Me.tblLayoutDiscrete2.Controls.Add(Me.Label208, 0, 4)
        Me.tblLayoutDiscrete2.Controls.Add(Me.Label528, 0, 5)
        Me.tblLayoutDiscrete2.Location = New System.Drawing.Point(404, 39)
        Me.tblLayoutDiscrete2.Name = "tblLayoutDiscrete2"
        Me.tblLayoutDiscrete2.RowCount = 6
        Me.tblLayoutDiscrete2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete2.Size = New System.Drawing.Size(388, 126)
        Me.tblLayoutDiscrete2.TabIndex = 4
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label202.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.Location = New System.Drawing.Point(133, 1)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(251, 19)
        Me.Label202.TabIndex = 4
        Me.Label202.Text = "Name"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 19)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Input No"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label205.Location = New System.Drawing.Point(4, 21)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(122, 19)
        Me.Label205.TabIndex = 4
        Me.Label205.Text = "6"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label206.Location = New System.Drawing.Point(4, 41)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(122, 19)
        Me.Label206.TabIndex = 4
        Me.Label206.Text = "7"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label207.Location = New System.Drawing.Point(4, 61)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(122, 19)
        Me.Label207.TabIndex = 4
        Me.Label207.Text = "8"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label208.Location = New System.Drawing.Point(4, 81)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(122, 19)
        Me.Label208.TabIndex = 4
        Me.Label208.Text = "9"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label528
        '
        Me.Label528.AutoSize = True
        Me.Label528.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label528.Location = New System.Drawing.Point(4, 101)
        Me.Label528.Name = "Label528"
        Me.Label528.Size = New System.Drawing.Size(122, 24)
        Me.Label528.TabIndex = 4
        Me.Label528.Text = "10"
        Me.Label528.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
    End Sub

End Class
