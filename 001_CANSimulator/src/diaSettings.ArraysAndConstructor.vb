' Declares the runtime-created control arrays of the settings form for filters, analog inputs,
' discrete inputs and supported PGNs, along with its constructor. The constructor runs the
' designer setup, keeps the main form as myParent, then builds 32 numbered analog labels and ten
' hidden discrete-input name boxes. It places five of those boxes in each of two layout tables,
' and all ten share one Leave handler.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

#Region "Filter"
    ''' <summary>
    ''' VB upper bounds are inclusive, so this is 16 by 29 boxes; FilterQTY's 16 matches the first
    ''' dimension.
    ''' </summary>
    Dim FilterBits(15, 28) As TextBox
    Dim FilterQTY As Integer = 16
#End Region

#Region "Analog Input"
    Dim AnalogInputs_label(31) As Label
    Dim AnalogInputs_name_unit_scale_offse(3, 31) As TextBox
    Dim AnalogInputs_MinMax(1, 31) As TextBox
    Dim AnalogInputs_Type_Endian(1, 31) As ComboBox
    Dim AnaloginputQty_old As Integer = 0
#End Region

#Region "Discrete input"
    Dim DiscreteInputs_name(9) As TextBox
    Dim CombinedDiecreteInput_Byte(3, 9, 3) As ComboBox
#End Region

#Region "Supported PGN"
    Dim SupportedPGN(31, 3) As TextBox
    ''' <summary>
    ''' One starting count per column of the last dimension of SupportedPGN, which has 32 rows and 4
    ''' columns.
    ''' </summary>
    Dim SupportedPGN_QTY_old() As Integer = {1, 1, 1, 1}

    Dim PGNPriority(31, 3) As ComboBox
    Dim PGNRes(31, 3) As ComboBox
    Dim PGNPage(31, 3) As ComboBox
    Dim PGNDLC(31, 3) As ComboBox

    Dim PGNData(7, 31, 3) As ComboBox
    Dim PGNTransmitPeriods(31, 3) As TextBox

#End Region

    Dim changeFrmLeftData As Boolean = False
    ''' <summary>
    ''' Indexed the same way as PGNData: 8 by 32 by 4.
    ''' </summary>
    Dim DataSelectedIndex_old(7, 31, 3) As SByte

    Dim ProtocolChanged As Boolean = False


    Sub New(ByVal frmMain As frmPCUtility)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myParent = frmMain

        Dim i As Integer
        Dim j As Integer
        'Create analog label
        For i = 0 To 31
            AnalogInputs_label(i) = New Windows.Forms.Label
            ' The integer converts to text, so the labels read 1 to 32.
            AnalogInputs_label(i).Text = i + 1
        Next

        'Create discrete
        For i = 0 To 4
            DiscreteInputs_name(i) = New TextBox
            DiscreteInputs_name(i).TextAlign = HorizontalAlignment.Right
            DiscreteInputs_name(i).Dock = DockStyle.Fill
            ' Name holds the array index as text, for example box 3 is named "3".
            DiscreteInputs_name(i).Name = 0 + i
            DiscreteInputs_name(i).Visible = False

            tblLayoutDiscrete1.Controls.Add(DiscreteInputs_name(i), 1, i + 1)
            AddHandler DiscreteInputs_name(i).Leave, AddressOf DiscreteInputNameLeave
        Next

        For j = 5 To 9
            DiscreteInputs_name(j) = New TextBox
            DiscreteInputs_name(j).TextAlign = HorizontalAlignment.Right
            DiscreteInputs_name(j).Dock = DockStyle.Fill
            DiscreteInputs_name(j).Name = (0 + j)
            DiscreteInputs_name(j).Visible = False

            ' Row j - 4 puts boxes 5 to 9 in rows 1 to 5, the same rows that boxes 0 to 4 use in
            ' the first table.
            tblLayoutDiscrete2.Controls.Add(DiscreteInputs_name(j), 1, j - 4)
            AddHandler DiscreteInputs_name(j).Leave, AddressOf DiscreteInputNameLeave
        Next
    End Sub

End Class
