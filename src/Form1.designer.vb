Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.InputAptPanel = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.lblRwyLon = New System.Windows.Forms.Label()
        Me.lblRwyLat = New System.Windows.Forms.Label()
        Me.txtrwylon = New System.Windows.Forms.TextBox()
        Me.txtrwylat = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.btnHelpTestDistance = New System.Windows.Forms.Button()
        Me.btnClearListBox3 = New System.Windows.Forms.Button()
        Me.txtInputDeparture = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtInputDistanceKm = New System.Windows.Forms.TextBox()
        Me.btnClearInput = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ProgressBar7 = New System.Windows.Forms.ProgressBar()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.lblRwyCourse = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblAirportLon = New System.Windows.Forms.Label()
        Me.lblAirportLat = New System.Windows.Forms.Label()
        Me.lblElevation = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnAddInputToAirportFile = New System.Windows.Forms.Button()
        Me.btnCopyInputIntoList = New System.Windows.Forms.Button()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.txtInputDistance = New System.Windows.Forms.TextBox()
        Me.btnTestDistance = New System.Windows.Forms.Button()
        Me.txtInputFrequency = New System.Windows.Forms.TextBox()
        Me.txtInputCourse = New System.Windows.Forms.TextBox()
        Me.txtInputRwyId = New System.Windows.Forms.TextBox()
        Me.txtInputLongitude = New System.Windows.Forms.TextBox()
        Me.txtInputLatitude = New System.Windows.Forms.TextBox()
        Me.txtInputElevation = New System.Windows.Forms.TextBox()
        Me.txtInputAptName = New System.Windows.Forms.TextBox()
        Me.txtInputIcao = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.lblFreq = New System.Windows.Forms.Label()
        Me.lblCourse = New System.Windows.Forms.Label()
        Me.lblElev = New System.Windows.Forms.Label()
        Me.lblAirport = New System.Windows.Forms.Label()
        Me.lblIcao = New System.Windows.Forms.Label()
        Me.txtAgl = New System.Windows.Forms.Label()
        Me.txtCompass = New System.Windows.Forms.TextBox()
        Me.txtAlt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtlatitude = New System.Windows.Forms.TextBox()
        Me.txtlongitude = New System.Windows.Forms.TextBox()
        Me.lbllatitude = New System.Windows.Forms.Label()
        Me.lbllongitude = New System.Windows.Forms.Label()
        Me.lblFsVersion = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnCalcDistance = New System.Windows.Forms.Button()
        Me.txtArrIcao = New System.Windows.Forms.TextBox()
        Me.txtDepIcao = New System.Windows.Forms.TextBox()
        Me.btnGetApts = New System.Windows.Forms.Button()
        Me.txtList1Count = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtDistanceKm = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtDistance = New System.Windows.Forms.TextBox()
        Me.IcaoListBox = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.InputAptPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'InputAptPanel
        '
        Me.InputAptPanel.BackColor = System.Drawing.Color.Silver
        Me.InputAptPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.InputAptPanel.Controls.Add(Me.Label10)
        Me.InputAptPanel.Controls.Add(Me.Button6)
        Me.InputAptPanel.Controls.Add(Me.Button5)
        Me.InputAptPanel.Controls.Add(Me.Label78)
        Me.InputAptPanel.Controls.Add(Me.lblRwyLon)
        Me.InputAptPanel.Controls.Add(Me.lblRwyLat)
        Me.InputAptPanel.Controls.Add(Me.txtrwylon)
        Me.InputAptPanel.Controls.Add(Me.txtrwylat)
        Me.InputAptPanel.Controls.Add(Me.Label51)
        Me.InputAptPanel.Controls.Add(Me.btnHelpTestDistance)
        Me.InputAptPanel.Controls.Add(Me.btnClearListBox3)
        Me.InputAptPanel.Controls.Add(Me.txtInputDeparture)
        Me.InputAptPanel.Controls.Add(Me.Label50)
        Me.InputAptPanel.Controls.Add(Me.Label49)
        Me.InputAptPanel.Controls.Add(Me.txtInputDistanceKm)
        Me.InputAptPanel.Controls.Add(Me.btnClearInput)
        Me.InputAptPanel.Controls.Add(Me.Label48)
        Me.InputAptPanel.Controls.Add(Me.Label47)
        Me.InputAptPanel.Controls.Add(Me.Label46)
        Me.InputAptPanel.Controls.Add(Me.ProgressBar7)
        Me.InputAptPanel.Controls.Add(Me.Label45)
        Me.InputAptPanel.Controls.Add(Me.lblRwyCourse)
        Me.InputAptPanel.Controls.Add(Me.Label43)
        Me.InputAptPanel.Controls.Add(Me.lblAirportLon)
        Me.InputAptPanel.Controls.Add(Me.lblAirportLat)
        Me.InputAptPanel.Controls.Add(Me.lblElevation)
        Me.InputAptPanel.Controls.Add(Me.Label39)
        Me.InputAptPanel.Controls.Add(Me.Label37)
        Me.InputAptPanel.Controls.Add(Me.btnAddInputToAirportFile)
        Me.InputAptPanel.Controls.Add(Me.btnCopyInputIntoList)
        Me.InputAptPanel.Controls.Add(Me.ListBox3)
        Me.InputAptPanel.Controls.Add(Me.txtInputDistance)
        Me.InputAptPanel.Controls.Add(Me.btnTestDistance)
        Me.InputAptPanel.Controls.Add(Me.txtInputFrequency)
        Me.InputAptPanel.Controls.Add(Me.txtInputCourse)
        Me.InputAptPanel.Controls.Add(Me.txtInputRwyId)
        Me.InputAptPanel.Controls.Add(Me.txtInputLongitude)
        Me.InputAptPanel.Controls.Add(Me.txtInputLatitude)
        Me.InputAptPanel.Controls.Add(Me.txtInputElevation)
        Me.InputAptPanel.Controls.Add(Me.txtInputAptName)
        Me.InputAptPanel.Controls.Add(Me.txtInputIcao)
        Me.InputAptPanel.Location = New System.Drawing.Point(135, 91)
        Me.InputAptPanel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.InputAptPanel.Name = "InputAptPanel"
        Me.InputAptPanel.Size = New System.Drawing.Size(482, 416)
        Me.InputAptPanel.TabIndex = 201
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(356, 279)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 245
        Me.Label10.Text = "Dest Icao"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.LightGreen
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(11, 327)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(29, 23)
        Me.Button6.TabIndex = 244
        Me.Button6.TabStop = False
        Me.Button6.Text = "C"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.LightGreen
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(447, 254)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(29, 23)
        Me.Button5.TabIndex = 243
        Me.Button5.TabStop = False
        Me.Button5.Text = "C"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(0, 353)
        Me.Label78.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(58, 17)
        Me.Label78.TabIndex = 214
        Me.Label78.Text = "Rwy Data"
        '
        'lblRwyLon
        '
        Me.lblRwyLon.Location = New System.Drawing.Point(153, 332)
        Me.lblRwyLon.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRwyLon.Name = "lblRwyLon"
        Me.lblRwyLon.Size = New System.Drawing.Size(104, 13)
        Me.lblRwyLon.TabIndex = 211
        Me.lblRwyLon.Text = "Longitude (6 dec)"
        '
        'lblRwyLat
        '
        Me.lblRwyLat.Location = New System.Drawing.Point(58, 332)
        Me.lblRwyLat.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRwyLat.Name = "lblRwyLat"
        Me.lblRwyLat.Size = New System.Drawing.Size(86, 13)
        Me.lblRwyLat.TabIndex = 210
        Me.lblRwyLat.Text = "Latitude (6 dec)"
        '
        'txtrwylon
        '
        Me.txtrwylon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtrwylon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtrwylon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrwylon.Location = New System.Drawing.Point(156, 350)
        Me.txtrwylon.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtrwylon.MaxLength = 12
        Me.txtrwylon.Name = "txtrwylon"
        Me.txtrwylon.Size = New System.Drawing.Size(87, 20)
        Me.txtrwylon.TabIndex = 213
        Me.txtrwylon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtrwylat
        '
        Me.txtrwylat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtrwylat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtrwylat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrwylat.Location = New System.Drawing.Point(62, 350)
        Me.txtrwylat.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtrwylat.MaxLength = 12
        Me.txtrwylat.Name = "txtrwylat"
        Me.txtrwylat.Size = New System.Drawing.Size(87, 20)
        Me.txtrwylat.TabIndex = 212
        Me.txtrwylat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(0, 308)
        Me.Label51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(62, 17)
        Me.Label51.TabIndex = 202
        Me.Label51.Text = "Rwy Data"
        '
        'btnHelpTestDistance
        '
        Me.btnHelpTestDistance.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnHelpTestDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpTestDistance.ForeColor = System.Drawing.Color.Khaki
        Me.btnHelpTestDistance.Location = New System.Drawing.Point(415, 293)
        Me.btnHelpTestDistance.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnHelpTestDistance.Name = "btnHelpTestDistance"
        Me.btnHelpTestDistance.Size = New System.Drawing.Size(38, 20)
        Me.btnHelpTestDistance.TabIndex = 203
        Me.btnHelpTestDistance.TabStop = False
        Me.btnHelpTestDistance.Text = "Help"
        Me.btnHelpTestDistance.UseVisualStyleBackColor = False
        '
        'btnClearListBox3
        '
        Me.btnClearListBox3.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnClearListBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearListBox3.ForeColor = System.Drawing.Color.Khaki
        Me.btnClearListBox3.Location = New System.Drawing.Point(98, 378)
        Me.btnClearListBox3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnClearListBox3.Name = "btnClearListBox3"
        Me.btnClearListBox3.Size = New System.Drawing.Size(77, 23)
        Me.btnClearListBox3.TabIndex = 202
        Me.btnClearListBox3.TabStop = False
        Me.btnClearListBox3.Text = "Clear Editor"
        Me.btnClearListBox3.UseVisualStyleBackColor = False
        '
        'txtInputDeparture
        '
        Me.txtInputDeparture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputDeparture.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputDeparture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputDeparture.Location = New System.Drawing.Point(358, 293)
        Me.txtInputDeparture.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputDeparture.MaxLength = 4
        Me.txtInputDeparture.Name = "txtInputDeparture"
        Me.txtInputDeparture.Size = New System.Drawing.Size(52, 20)
        Me.txtInputDeparture.TabIndex = 202
        Me.txtInputDeparture.TabStop = False
        Me.txtInputDeparture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(422, 341)
        Me.Label50.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 14)
        Me.Label50.TabIndex = 202
        Me.Label50.Text = "km"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(422, 321)
        Me.Label49.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(22, 14)
        Me.Label49.TabIndex = 201
        Me.Label49.Text = "nm"
        '
        'txtInputDistanceKm
        '
        Me.txtInputDistanceKm.BackColor = System.Drawing.Color.Navy
        Me.txtInputDistanceKm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputDistanceKm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputDistanceKm.ForeColor = System.Drawing.Color.Cyan
        Me.txtInputDistanceKm.Location = New System.Drawing.Point(358, 338)
        Me.txtInputDistanceKm.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputDistanceKm.Name = "txtInputDistanceKm"
        Me.txtInputDistanceKm.ReadOnly = True
        Me.txtInputDistanceKm.Size = New System.Drawing.Size(59, 20)
        Me.txtInputDistanceKm.TabIndex = 202
        Me.txtInputDistanceKm.TabStop = False
        Me.txtInputDistanceKm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnClearInput
        '
        Me.btnClearInput.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnClearInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearInput.ForeColor = System.Drawing.Color.Khaki
        Me.btnClearInput.Location = New System.Drawing.Point(2, 378)
        Me.btnClearInput.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnClearInput.Name = "btnClearInput"
        Me.btnClearInput.Size = New System.Drawing.Size(90, 23)
        Me.btnClearInput.TabIndex = 201
        Me.btnClearInput.TabStop = False
        Me.btnClearInput.Text = "Clear Rwy Data"
        Me.btnClearInput.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(342, 364)
        Me.Label48.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(29, 13)
        Me.Label48.TabIndex = 203
        Me.Label48.Text = "(3)"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(253, 364)
        Me.Label47.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(29, 13)
        Me.Label47.TabIndex = 202
        Me.Label47.Text = "(2)"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Desktop
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(293, 298)
        Me.Label46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(31, 16)
        Me.Label46.TabIndex = 201
        Me.Label46.Text = "(1)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProgressBar7
        '
        Me.ProgressBar7.Location = New System.Drawing.Point(172, 108)
        Me.ProgressBar7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ProgressBar7.Maximum = 0
        Me.ProgressBar7.Name = "ProgressBar7"
        Me.ProgressBar7.Size = New System.Drawing.Size(120, 14)
        Me.ProgressBar7.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar7.TabIndex = 225
        Me.ProgressBar7.Visible = False
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(186, 287)
        Me.Label45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(58, 17)
        Me.Label45.TabIndex = 201
        Me.Label45.Text = "Frequency"
        '
        'lblRwyCourse
        '
        Me.lblRwyCourse.Location = New System.Drawing.Point(125, 287)
        Me.lblRwyCourse.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRwyCourse.Name = "lblRwyCourse"
        Me.lblRwyCourse.Size = New System.Drawing.Size(50, 17)
        Me.lblRwyCourse.TabIndex = 201
        Me.lblRwyCourse.Text = "Course"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(59, 287)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(56, 17)
        Me.Label43.TabIndex = 201
        Me.Label43.Text = "Rwy -  ID"
        '
        'lblAirportLon
        '
        Me.lblAirportLon.Location = New System.Drawing.Point(356, 236)
        Me.lblAirportLon.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAirportLon.Name = "lblAirportLon"
        Me.lblAirportLon.Size = New System.Drawing.Size(96, 13)
        Me.lblAirportLon.TabIndex = 201
        Me.lblAirportLon.Text = "Longitude (6 dec)"
        '
        'lblAirportLat
        '
        Me.lblAirportLat.BackColor = System.Drawing.Color.Silver
        Me.lblAirportLat.ForeColor = System.Drawing.Color.Black
        Me.lblAirportLat.Location = New System.Drawing.Point(261, 236)
        Me.lblAirportLat.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAirportLat.Name = "lblAirportLat"
        Me.lblAirportLat.Size = New System.Drawing.Size(86, 13)
        Me.lblAirportLat.TabIndex = 201
        Me.lblAirportLat.Text = "Latitude (6 dec)"
        '
        'lblElevation
        '
        Me.lblElevation.BackColor = System.Drawing.Color.Silver
        Me.lblElevation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElevation.ForeColor = System.Drawing.Color.Black
        Me.lblElevation.Location = New System.Drawing.Point(203, 236)
        Me.lblElevation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblElevation.Name = "lblElevation"
        Me.lblElevation.Size = New System.Drawing.Size(54, 13)
        Me.lblElevation.TabIndex = 201
        Me.lblElevation.Text = "Elevation"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(60, 236)
        Me.Label39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(86, 13)
        Me.Label39.TabIndex = 201
        Me.Label39.Text = "Airport Name"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 236)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 13)
        Me.Label37.TabIndex = 201
        Me.Label37.Text = "Icao"
        '
        'btnAddInputToAirportFile
        '
        Me.btnAddInputToAirportFile.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnAddInputToAirportFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddInputToAirportFile.ForeColor = System.Drawing.Color.Khaki
        Me.btnAddInputToAirportFile.Location = New System.Drawing.Point(289, 378)
        Me.btnAddInputToAirportFile.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnAddInputToAirportFile.Name = "btnAddInputToAirportFile"
        Me.btnAddInputToAirportFile.Size = New System.Drawing.Size(187, 23)
        Me.btnAddInputToAirportFile.TabIndex = 0
        Me.btnAddInputToAirportFile.TabStop = False
        Me.btnAddInputToAirportFile.Text = "Add/Save Apt to Airport List"
        Me.btnAddInputToAirportFile.UseVisualStyleBackColor = False
        '
        'btnCopyInputIntoList
        '
        Me.btnCopyInputIntoList.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnCopyInputIntoList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyInputIntoList.ForeColor = System.Drawing.Color.Khaki
        Me.btnCopyInputIntoList.Location = New System.Drawing.Point(185, 378)
        Me.btnCopyInputIntoList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnCopyInputIntoList.Name = "btnCopyInputIntoList"
        Me.btnCopyInputIntoList.Size = New System.Drawing.Size(97, 23)
        Me.btnCopyInputIntoList.TabIndex = 0
        Me.btnCopyInputIntoList.TabStop = False
        Me.btnCopyInputIntoList.Text = "Copy to Editor"
        Me.btnCopyInputIntoList.UseVisualStyleBackColor = False
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.HorizontalScrollbar = True
        Me.ListBox3.ItemHeight = 14
        Me.ListBox3.Location = New System.Drawing.Point(-2, -1)
        Me.ListBox3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(478, 228)
        Me.ListBox3.TabIndex = 200
        Me.ListBox3.TabStop = False
        '
        'txtInputDistance
        '
        Me.txtInputDistance.BackColor = System.Drawing.Color.Navy
        Me.txtInputDistance.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputDistance.ForeColor = System.Drawing.Color.Cyan
        Me.txtInputDistance.Location = New System.Drawing.Point(358, 316)
        Me.txtInputDistance.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputDistance.Name = "txtInputDistance"
        Me.txtInputDistance.ReadOnly = True
        Me.txtInputDistance.Size = New System.Drawing.Size(59, 20)
        Me.txtInputDistance.TabIndex = 201
        Me.txtInputDistance.TabStop = False
        Me.txtInputDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnTestDistance
        '
        Me.btnTestDistance.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnTestDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestDistance.ForeColor = System.Drawing.Color.Khaki
        Me.btnTestDistance.Location = New System.Drawing.Point(264, 292)
        Me.btnTestDistance.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnTestDistance.Name = "btnTestDistance"
        Me.btnTestDistance.Size = New System.Drawing.Size(88, 65)
        Me.btnTestDistance.TabIndex = 0
        Me.btnTestDistance.TabStop = False
        Me.btnTestDistance.Text = "Test Distance"
        Me.btnTestDistance.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTestDistance.UseVisualStyleBackColor = False
        '
        'txtInputFrequency
        '
        Me.txtInputFrequency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputFrequency.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputFrequency.Location = New System.Drawing.Point(189, 305)
        Me.txtInputFrequency.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputFrequency.MaxLength = 6
        Me.txtInputFrequency.Name = "txtInputFrequency"
        Me.txtInputFrequency.Size = New System.Drawing.Size(54, 20)
        Me.txtInputFrequency.TabIndex = 209
        Me.txtInputFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInputCourse
        '
        Me.txtInputCourse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputCourse.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputCourse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputCourse.Location = New System.Drawing.Point(127, 305)
        Me.txtInputCourse.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputCourse.MaxLength = 3
        Me.txtInputCourse.Name = "txtInputCourse"
        Me.txtInputCourse.Size = New System.Drawing.Size(54, 20)
        Me.txtInputCourse.TabIndex = 208
        Me.txtInputCourse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInputRwyId
        '
        Me.txtInputRwyId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputRwyId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputRwyId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputRwyId.Location = New System.Drawing.Point(62, 305)
        Me.txtInputRwyId.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputRwyId.MaxLength = 3
        Me.txtInputRwyId.Name = "txtInputRwyId"
        Me.txtInputRwyId.Size = New System.Drawing.Size(54, 20)
        Me.txtInputRwyId.TabIndex = 207
        Me.txtInputRwyId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInputLongitude
        '
        Me.txtInputLongitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputLongitude.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputLongitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputLongitude.Location = New System.Drawing.Point(359, 257)
        Me.txtInputLongitude.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputLongitude.MaxLength = 12
        Me.txtInputLongitude.Name = "txtInputLongitude"
        Me.txtInputLongitude.Size = New System.Drawing.Size(87, 20)
        Me.txtInputLongitude.TabIndex = 206
        Me.txtInputLongitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInputLatitude
        '
        Me.txtInputLatitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputLatitude.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputLatitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputLatitude.Location = New System.Drawing.Point(265, 257)
        Me.txtInputLatitude.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputLatitude.MaxLength = 12
        Me.txtInputLatitude.Name = "txtInputLatitude"
        Me.txtInputLatitude.Size = New System.Drawing.Size(87, 20)
        Me.txtInputLatitude.TabIndex = 205
        Me.txtInputLatitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInputElevation
        '
        Me.txtInputElevation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputElevation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputElevation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputElevation.Location = New System.Drawing.Point(206, 257)
        Me.txtInputElevation.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputElevation.MaxLength = 5
        Me.txtInputElevation.Name = "txtInputElevation"
        Me.txtInputElevation.Size = New System.Drawing.Size(54, 20)
        Me.txtInputElevation.TabIndex = 204
        Me.txtInputElevation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInputAptName
        '
        Me.txtInputAptName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputAptName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputAptName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputAptName.Location = New System.Drawing.Point(63, 257)
        Me.txtInputAptName.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputAptName.MaxLength = 45
        Me.txtInputAptName.Name = "txtInputAptName"
        Me.txtInputAptName.Size = New System.Drawing.Size(136, 20)
        Me.txtInputAptName.TabIndex = 202
        Me.txtInputAptName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInputIcao
        '
        Me.txtInputIcao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputIcao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputIcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputIcao.Location = New System.Drawing.Point(3, 257)
        Me.txtInputIcao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInputIcao.MaxLength = 4
        Me.txtInputIcao.Name = "txtInputIcao"
        Me.txtInputIcao.Size = New System.Drawing.Size(52, 20)
        Me.txtInputIcao.TabIndex = 201
        Me.txtInputIcao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.SystemColors.Window
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(618, 177)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(112, 172)
        Me.ListBox1.TabIndex = 218
        Me.ListBox1.TabStop = False
        '
        'lblFreq
        '
        Me.lblFreq.Location = New System.Drawing.Point(432, 75)
        Me.lblFreq.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFreq.Name = "lblFreq"
        Me.lblFreq.Size = New System.Drawing.Size(29, 13)
        Me.lblFreq.TabIndex = 206
        Me.lblFreq.Text = "Freq"
        '
        'lblCourse
        '
        Me.lblCourse.Location = New System.Drawing.Point(321, 75)
        Me.lblCourse.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCourse.Name = "lblCourse"
        Me.lblCourse.Size = New System.Drawing.Size(41, 13)
        Me.lblCourse.TabIndex = 205
        Me.lblCourse.Text = "Course"
        '
        'lblElev
        '
        Me.lblElev.Location = New System.Drawing.Point(522, 75)
        Me.lblElev.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblElev.Name = "lblElev"
        Me.lblElev.Size = New System.Drawing.Size(59, 13)
        Me.lblElev.TabIndex = 204
        Me.lblElev.Text = "Elev (ft)"
        '
        'lblAirport
        '
        Me.lblAirport.Location = New System.Drawing.Point(191, 75)
        Me.lblAirport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAirport.Name = "lblAirport"
        Me.lblAirport.Size = New System.Drawing.Size(101, 13)
        Me.lblAirport.TabIndex = 203
        Me.lblAirport.Text = "Airport / Rwy"
        '
        'lblIcao
        '
        Me.lblIcao.Location = New System.Drawing.Point(144, 75)
        Me.lblIcao.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIcao.Name = "lblIcao"
        Me.lblIcao.Size = New System.Drawing.Size(30, 13)
        Me.lblIcao.TabIndex = 202
        Me.lblIcao.Text = "Icao"
        '
        'txtAgl
        '
        Me.txtAgl.BackColor = System.Drawing.Color.Navy
        Me.txtAgl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAgl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txtAgl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgl.ForeColor = System.Drawing.Color.Yellow
        Me.txtAgl.Location = New System.Drawing.Point(59, 213)
        Me.txtAgl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtAgl.Name = "txtAgl"
        Me.txtAgl.Size = New System.Drawing.Size(68, 20)
        Me.txtAgl.TabIndex = 209
        Me.txtAgl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCompass
        '
        Me.txtCompass.BackColor = System.Drawing.Color.Navy
        Me.txtCompass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompass.ForeColor = System.Drawing.Color.Yellow
        Me.txtCompass.Location = New System.Drawing.Point(59, 92)
        Me.txtCompass.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCompass.Name = "txtCompass"
        Me.txtCompass.ReadOnly = True
        Me.txtCompass.Size = New System.Drawing.Size(68, 20)
        Me.txtCompass.TabIndex = 207
        Me.txtCompass.TabStop = False
        Me.txtCompass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlt
        '
        Me.txtAlt.BackColor = System.Drawing.Color.Navy
        Me.txtAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlt.ForeColor = System.Drawing.Color.Yellow
        Me.txtAlt.Location = New System.Drawing.Point(59, 153)
        Me.txtAlt.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAlt.Name = "txtAlt"
        Me.txtAlt.ReadOnly = True
        Me.txtAlt.Size = New System.Drawing.Size(68, 20)
        Me.txtAlt.TabIndex = 208
        Me.txtAlt.TabStop = False
        Me.txtAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 95)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 210
        Me.Label1.Text = "Hdg"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 156)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 211
        Me.Label2.Text = "ALT"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 217)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 212
        Me.Label3.Text = "AGL"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        '
        'txtlatitude
        '
        Me.txtlatitude.BackColor = System.Drawing.Color.Navy
        Me.txtlatitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlatitude.ForeColor = System.Drawing.Color.Yellow
        Me.txtlatitude.Location = New System.Drawing.Point(47, 277)
        Me.txtlatitude.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtlatitude.Name = "txtlatitude"
        Me.txtlatitude.ReadOnly = True
        Me.txtlatitude.Size = New System.Drawing.Size(80, 20)
        Me.txtlatitude.TabIndex = 213
        Me.txtlatitude.TabStop = False
        Me.txtlatitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtlongitude
        '
        Me.txtlongitude.BackColor = System.Drawing.Color.Navy
        Me.txtlongitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlongitude.ForeColor = System.Drawing.Color.Yellow
        Me.txtlongitude.Location = New System.Drawing.Point(47, 322)
        Me.txtlongitude.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtlongitude.Name = "txtlongitude"
        Me.txtlongitude.ReadOnly = True
        Me.txtlongitude.Size = New System.Drawing.Size(80, 20)
        Me.txtlongitude.TabIndex = 214
        Me.txtlongitude.TabStop = False
        Me.txtlongitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbllatitude
        '
        Me.lbllatitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllatitude.Location = New System.Drawing.Point(2, 280)
        Me.lbllatitude.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbllatitude.Name = "lbllatitude"
        Me.lbllatitude.Size = New System.Drawing.Size(41, 13)
        Me.lbllatitude.TabIndex = 215
        Me.lbllatitude.Text = "LAT"
        Me.lbllatitude.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbllongitude
        '
        Me.lbllongitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllongitude.Location = New System.Drawing.Point(2, 325)
        Me.lbllongitude.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbllongitude.Name = "lbllongitude"
        Me.lbllongitude.Size = New System.Drawing.Size(41, 13)
        Me.lbllongitude.TabIndex = 216
        Me.lbllongitude.Text = "LON"
        Me.lbllongitude.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFsVersion
        '
        Me.lblFsVersion.Location = New System.Drawing.Point(98, 23)
        Me.lblFsVersion.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFsVersion.Name = "lblFsVersion"
        Me.lblFsVersion.Size = New System.Drawing.Size(101, 13)
        Me.lblFsVersion.TabIndex = 217
        Me.lblFsVersion.Text = "-"
        Me.lblFsVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(661, 401)
        Me.Label67.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(29, 12)
        Me.Label67.TabIndex = 222
        Me.Label67.Text = "to"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(653, 365)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 13)
        Me.Label33.TabIndex = 218
        Me.Label33.Text = "Icao"
        '
        'btnCalcDistance
        '
        Me.btnCalcDistance.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnCalcDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcDistance.ForeColor = System.Drawing.Color.Khaki
        Me.btnCalcDistance.Location = New System.Drawing.Point(640, 440)
        Me.btnCalcDistance.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnCalcDistance.Name = "btnCalcDistance"
        Me.btnCalcDistance.Size = New System.Drawing.Size(58, 23)
        Me.btnCalcDistance.TabIndex = 221
        Me.btnCalcDistance.Text = "Distance"
        Me.btnCalcDistance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcDistance.UseVisualStyleBackColor = False
        '
        'txtArrIcao
        '
        Me.txtArrIcao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArrIcao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArrIcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrIcao.Location = New System.Drawing.Point(641, 414)
        Me.txtArrIcao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtArrIcao.MaxLength = 4
        Me.txtArrIcao.Name = "txtArrIcao"
        Me.txtArrIcao.Size = New System.Drawing.Size(54, 20)
        Me.txtArrIcao.TabIndex = 220
        Me.txtArrIcao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDepIcao
        '
        Me.txtDepIcao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepIcao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDepIcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepIcao.Location = New System.Drawing.Point(641, 381)
        Me.txtDepIcao.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDepIcao.MaxLength = 4
        Me.txtDepIcao.Name = "txtDepIcao"
        Me.txtDepIcao.Size = New System.Drawing.Size(54, 20)
        Me.txtDepIcao.TabIndex = 219
        Me.txtDepIcao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnGetApts
        '
        Me.btnGetApts.BackColor = System.Drawing.SystemColors.Desktop
        Me.btnGetApts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetApts.ForeColor = System.Drawing.Color.Khaki
        Me.btnGetApts.Location = New System.Drawing.Point(628, 39)
        Me.btnGetApts.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnGetApts.Name = "btnGetApts"
        Me.btnGetApts.Size = New System.Drawing.Size(73, 23)
        Me.btnGetApts.TabIndex = 224
        Me.btnGetApts.TabStop = False
        Me.btnGetApts.Text = "Load Apt's"
        Me.btnGetApts.UseVisualStyleBackColor = False
        '
        'txtList1Count
        '
        Me.txtList1Count.BackColor = System.Drawing.Color.Navy
        Me.txtList1Count.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtList1Count.ForeColor = System.Drawing.Color.Cyan
        Me.txtList1Count.Location = New System.Drawing.Point(635, 68)
        Me.txtList1Count.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtList1Count.Name = "txtList1Count"
        Me.txtList1Count.ReadOnly = True
        Me.txtList1Count.Size = New System.Drawing.Size(60, 20)
        Me.txtList1Count.TabIndex = 223
        Me.txtList1Count.TabStop = False
        Me.txtList1Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(691, 488)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(22, 14)
        Me.Label35.TabIndex = 228
        Me.Label35.Text = "km"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDistanceKm
        '
        Me.txtDistanceKm.BackColor = System.Drawing.Color.Navy
        Me.txtDistanceKm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistanceKm.ForeColor = System.Drawing.Color.Yellow
        Me.txtDistanceKm.Location = New System.Drawing.Point(641, 485)
        Me.txtDistanceKm.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDistanceKm.Name = "txtDistanceKm"
        Me.txtDistanceKm.ReadOnly = True
        Me.txtDistanceKm.Size = New System.Drawing.Size(45, 20)
        Me.txtDistanceKm.TabIndex = 229
        Me.txtDistanceKm.TabStop = False
        Me.txtDistanceKm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(690, 468)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 14)
        Me.Label30.TabIndex = 226
        Me.Label30.Text = "nm"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDistance
        '
        Me.txtDistance.BackColor = System.Drawing.Color.Navy
        Me.txtDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistance.ForeColor = System.Drawing.Color.Yellow
        Me.txtDistance.Location = New System.Drawing.Point(641, 465)
        Me.txtDistance.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.ReadOnly = True
        Me.txtDistance.Size = New System.Drawing.Size(45, 20)
        Me.txtDistance.TabIndex = 227
        Me.txtDistance.TabStop = False
        Me.txtDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IcaoListBox
        '
        Me.IcaoListBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IcaoListBox.FormattingEnabled = True
        Me.IcaoListBox.HorizontalScrollbar = True
        Me.IcaoListBox.ItemHeight = 14
        Me.IcaoListBox.Location = New System.Drawing.Point(303, 2)
        Me.IcaoListBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.IcaoListBox.Name = "IcaoListBox"
        Me.IcaoListBox.Size = New System.Drawing.Size(126, 60)
        Me.IcaoListBox.Sorted = True
        Me.IcaoListBox.TabIndex = 230
        Me.IcaoListBox.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Khaki
        Me.Button1.Location = New System.Drawing.Point(475, 2)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 23)
        Me.Button1.TabIndex = 231
        Me.Button1.TabStop = False
        Me.Button1.Text = "Edit Airport"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Navy
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Cyan
        Me.TextBox1.Location = New System.Drawing.Point(226, 20)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(60, 20)
        Me.TextBox1.TabIndex = 232
        Me.TextBox1.TabStop = False
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Khaki
        Me.Button2.Location = New System.Drawing.Point(435, 39)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(142, 23)
        Me.Button2.TabIndex = 233
        Me.Button2.TabStop = False
        Me.Button2.Text = "Create New 'apts' File"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(256, 4)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 236
        Me.Label6.Text = "Icao"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(22, 23)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 237
        Me.Label7.Text = "FS Version"
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ForeColor = System.Drawing.SystemColors.Window
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.ItemHeight = 14
        Me.ListBox2.Location = New System.Drawing.Point(11, 377)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(116, 130)
        Me.ListBox2.TabIndex = 238
        Me.ListBox2.TabStop = False
        Me.ListBox2.Visible = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(35, 361)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 239
        Me.Label8.Text = "Apt's deleted"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(433, 4)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 21)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "edit"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Khaki
        Me.Button3.Location = New System.Drawing.Point(585, 2)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 23)
        Me.Button3.TabIndex = 241
        Me.Button3.TabStop = False
        Me.Button3.Text = "Rwy Up"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Khaki
        Me.Button4.Location = New System.Drawing.Point(655, 2)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 23)
        Me.Button4.TabIndex = 242
        Me.Button4.TabStop = False
        Me.Button4.Text = "Rwy Dn"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(636, 161)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 243
        Me.Label5.Text = "Airport List"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(145, 62)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 244
        Me.Label9.Text = "Airport Editor-List"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Khaki
        Me.Button7.Location = New System.Drawing.Point(74, 55)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(38, 20)
        Me.Button7.TabIndex = 245
        Me.Button7.TabStop = False
        Me.Button7.Text = "Help"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(632, 111)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 247
        Me.Label11.Text = "Search Icao"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(635, 127)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox2.MaxLength = 4
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(62, 20)
        Me.TextBox2.TabIndex = 248
        Me.TextBox2.TabStop = False
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Khaki
        Me.Button8.Location = New System.Drawing.Point(701, 124)
        Me.Button8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(29, 23)
        Me.Button8.TabIndex = 249
        Me.Button8.TabStop = False
        Me.Button8.Text = "S"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Khaki
        Me.Button9.Location = New System.Drawing.Point(14, 415)
        Me.Button9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(113, 79)
        Me.Button9.TabIndex = 250
        Me.Button9.TabStop = False
        Me.Button9.Text = "Replace actual        apts.txt file            with        New_apts.txt Fil" & _
    "e"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.HorizontalScrollbar = True
        Me.ListBox4.ItemHeight = 14
        Me.ListBox4.Location = New System.Drawing.Point(304, 238)
        Me.ListBox4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(126, 60)
        Me.ListBox4.Sorted = True
        Me.ListBox4.TabIndex = 251
        Me.ListBox4.TabStop = False
        Me.ListBox4.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 536)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.IcaoListBox)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtDistanceKm)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.btnGetApts)
        Me.Controls.Add(Me.txtList1Count)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.btnCalcDistance)
        Me.Controls.Add(Me.txtArrIcao)
        Me.Controls.Add(Me.txtDepIcao)
        Me.Controls.Add(Me.lblFsVersion)
        Me.Controls.Add(Me.lbllongitude)
        Me.Controls.Add(Me.lbllatitude)
        Me.Controls.Add(Me.txtlongitude)
        Me.Controls.Add(Me.txtlatitude)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAgl)
        Me.Controls.Add(Me.txtCompass)
        Me.Controls.Add(Me.txtAlt)
        Me.Controls.Add(Me.lblFreq)
        Me.Controls.Add(Me.lblCourse)
        Me.Controls.Add(Me.lblElev)
        Me.Controls.Add(Me.lblAirport)
        Me.Controls.Add(Me.lblIcao)
        Me.Controls.Add(Me.InputAptPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Add Airports (© Sample Author)   x86"
        Me.InputAptPanel.ResumeLayout(False)
        Me.InputAptPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
