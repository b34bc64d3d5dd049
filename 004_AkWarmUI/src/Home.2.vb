Partial Public Class Home

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Home))
        '
        'Label55
        '
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(31, 14)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "City:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label56.Location = New System.Drawing.Point(8, 71)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(111, 14)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "&Zip Code, 5 Digits: "
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label57.Location = New System.Drawing.Point(8, 34)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(54, 14)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "&Address:"
        '
        'fraClientName
        '
        Me.fraClientName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraClientName.BackColor = System.Drawing.SystemColors.Control
        Me.fraClientName.Controls.Add(Me.LabelClientFirst2)
        Me.fraClientName.Controls.Add(Me.LabelClientLast2)
        Me.fraClientName.Controls.Add(Me.txtClientFirst2)
        Me.fraClientName.Controls.Add(Me.txtClientLast2)
        Me.fraClientName.Controls.Add(Me.txtClientFirst)
        Me.fraClientName.Controls.Add(Me.txtClientLast)
        Me.fraClientName.Controls.Add(Me.LabelClientFirst)
        Me.fraClientName.Controls.Add(Me.LabelClientLast)
        Me.fraClientName.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraClientName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraClientName.Location = New System.Drawing.Point(4, 4)
        Me.fraClientName.Margin = New System.Windows.Forms.Padding(4)
        Me.fraClientName.Name = "fraClientName"
        Me.fraClientName.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.fraClientName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraClientName.Size = New System.Drawing.Size(478, 100)
        Me.fraClientName.TabIndex = 0
        Me.fraClientName.TabStop = False
        Me.fraClientName.Text = "Client Names"
        '
        'LabelClientFirst2
        '
        Me.LabelClientFirst2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelClientFirst2.AutoSize = True
        Me.LabelClientFirst2.BackColor = System.Drawing.Color.Transparent
        Me.LabelClientFirst2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelClientFirst2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClientFirst2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelClientFirst2.Location = New System.Drawing.Point(286, 71)
        Me.LabelClientFirst2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelClientFirst2.Name = "LabelClientFirst2"
        Me.LabelClientFirst2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelClientFirst2.Size = New System.Drawing.Size(33, 14)
        Me.LabelClientFirst2.TabIndex = 7
        Me.LabelClientFirst2.Text = "First:"
        '
        'LabelClientLast2
        '
        Me.LabelClientLast2.AutoSize = True
        Me.LabelClientLast2.BackColor = System.Drawing.Color.Transparent
        Me.LabelClientLast2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelClientLast2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClientLast2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelClientLast2.Location = New System.Drawing.Point(8, 71)
        Me.LabelClientLast2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelClientLast2.Name = "LabelClientLast2"
        Me.LabelClientLast2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelClientLast2.Size = New System.Drawing.Size(33, 14)
        Me.LabelClientLast2.TabIndex = 6
        Me.LabelClientLast2.Text = "&Last:"
        '
        'txtClientFirst2
        '
        Me.txtClientFirst2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientFirst2.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientFirst2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientFirst2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientFirst2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientFirst2.Location = New System.Drawing.Point(334, 68)
        Me.txtClientFirst2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientFirst2.MaxLength = 0
        Me.txtClientFirst2.Name = "txtClientFirst2"
        Me.txtClientFirst2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientFirst2.Size = New System.Drawing.Size(120, 22)
        Me.txtClientFirst2.TabIndex = 5
        '
        'txtClientLast2
        '
        Me.txtClientLast2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientLast2.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientLast2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientLast2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientLast2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HelpProvider1.SetHelpKeyword(Me.txtClientLast2, "")
        Me.HelpProvider1.SetHelpNavigator(Me.txtClientLast2, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.HelpProvider1.SetHelpString(Me.txtClientLast2, "")
        Me.txtClientLast2.Location = New System.Drawing.Point(56, 68)
        Me.txtClientLast2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientLast2.MaxLength = 0
        Me.txtClientLast2.Name = "txtClientLast2"
        Me.txtClientLast2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtClientLast2, True)
        Me.txtClientLast2.Size = New System.Drawing.Size(202, 22)
        Me.txtClientLast2.TabIndex = 4
        '
        'txtClientFirst
        '
        Me.txtClientFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientFirst.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientFirst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientFirst.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientFirst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientFirst.Location = New System.Drawing.Point(334, 34)
        Me.txtClientFirst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientFirst.MaxLength = 0
        Me.txtClientFirst.Name = "txtClientFirst"
        Me.txtClientFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientFirst.Size = New System.Drawing.Size(120, 22)
        Me.txtClientFirst.TabIndex = 3
        '
        'txtClientLast
        '
        Me.txtClientLast.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientLast.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientLast.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientLast.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientLast.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HelpProvider1.SetHelpKeyword(Me.txtClientLast, "")
        Me.HelpProvider1.SetHelpNavigator(Me.txtClientLast, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.HelpProvider1.SetHelpString(Me.txtClientLast, "")
        Me.txtClientLast.Location = New System.Drawing.Point(56, 34)
        Me.txtClientLast.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientLast.MaxLength = 0
        Me.txtClientLast.Name = "txtClientLast"
        Me.txtClientLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtClientLast, True)
        Me.txtClientLast.Size = New System.Drawing.Size(202, 22)
        Me.txtClientLast.TabIndex = 1
        '
        'LabelClientFirst
        '
        Me.LabelClientFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelClientFirst.AutoSize = True
        Me.LabelClientFirst.BackColor = System.Drawing.Color.Transparent
        Me.LabelClientFirst.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelClientFirst.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClientFirst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelClientFirst.Location = New System.Drawing.Point(286, 37)
        Me.LabelClientFirst.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelClientFirst.Name = "LabelClientFirst"
        Me.LabelClientFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelClientFirst.Size = New System.Drawing.Size(33, 14)
        Me.LabelClientFirst.TabIndex = 2
        Me.LabelClientFirst.Text = "First:"
        '
        'LabelClientLast
        '
        Me.LabelClientLast.AutoSize = True
        Me.LabelClientLast.BackColor = System.Drawing.Color.Transparent
        Me.LabelClientLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelClientLast.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClientLast.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelClientLast.Location = New System.Drawing.Point(8, 37)
        Me.LabelClientLast.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelClientLast.Name = "LabelClientLast"
        Me.LabelClientLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelClientLast.Size = New System.Drawing.Size(33, 14)
        Me.LabelClientLast.TabIndex = 0
        Me.LabelClientLast.Text = "&Last:"
        '
        'pnlRater
        '
        Me.pnlRater.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRater.BackColor = System.Drawing.SystemColors.Control
        Me.pnlRater.Controls.Add(Me.TextBoxRaterFax)
        Me.pnlRater.Controls.Add(Me.LabelRaterFax)
        Me.pnlRater.Controls.Add(Me.TextBoxRaterEmail)
        Me.pnlRater.Controls.Add(Me.TextBoxRaterPhone)
        Me.pnlRater.Controls.Add(Me.TextBoxRaterCityStateZip)
        Me.pnlRater.Controls.Add(Me.TextBoxRaterAddress)
        Me.pnlRater.Controls.Add(Me.TextBoxRaterCompany)
        Me.pnlRater.Controls.Add(Me.TextBoxRaterName)
        Me.pnlRater.Controls.Add(Me.LabelRaterEmail)
        Me.pnlRater.Controls.Add(Me.LabelRaterPhone)
        Me.pnlRater.Controls.Add(Me.LabelRaterCityStateZip)
        Me.pnlRater.Controls.Add(Me.LabelRaterAddress)
        Me.pnlRater.Controls.Add(Me.LabelRaterCompany)
        Me.pnlRater.Controls.Add(Me.LabelRaterName)
        Me.pnlRater.Controls.Add(Me.ButtonSaveRaterToDefaults)
        Me.pnlRater.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRater.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlRater.Location = New System.Drawing.Point(3, 163)
        Me.pnlRater.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlRater.Name = "pnlRater"
        Me.pnlRater.Padding = New System.Windows.Forms.Padding(0)
        Me.pnlRater.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlRater.Size = New System.Drawing.Size(486, 245)
        Me.pnlRater.TabIndex = 1
        Me.pnlRater.TabStop = False
        Me.pnlRater.Tag = ""
        Me.pnlRater.Text = "Rater/User Information"
        '
        'TextBoxRaterFax
        '
        Me.TextBoxRaterFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRaterFax.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRaterFax.Location = New System.Drawing.Point(287, 169)
        Me.TextBoxRaterFax.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRaterFax.Name = "TextBoxRaterFax"
        Me.TextBoxRaterFax.Size = New System.Drawing.Size(194, 22)
        Me.TextBoxRaterFax.TabIndex = 11
        '
        'LabelRaterFax
        '
        Me.LabelRaterFax.AutoSize = True
        Me.LabelRaterFax.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRaterFax.Location = New System.Drawing.Point(241, 173)
        Me.LabelRaterFax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRaterFax.Name = "LabelRaterFax"
        Me.LabelRaterFax.Size = New System.Drawing.Size(29, 14)
        Me.LabelRaterFax.TabIndex = 10
        Me.LabelRaterFax.Text = "Fax:"
        '
        'TextBoxRaterEmail
        '
        Me.TextBoxRaterEmail.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRaterEmail.Location = New System.Drawing.Point(57, 205)
        Me.TextBoxRaterEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRaterEmail.Name = "TextBoxRaterEmail"
        Me.TextBoxRaterEmail.Size = New System.Drawing.Size(385, 22)
        Me.TextBoxRaterEmail.TabIndex = 13
        '
        'TextBoxRaterPhone
        '
        Me.TextBoxRaterPhone.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRaterPhone.Location = New System.Drawing.Point(65, 169)
        Me.TextBoxRaterPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRaterPhone.Name = "TextBoxRaterPhone"
        Me.TextBoxRaterPhone.Size = New System.Drawing.Size(167, 22)
        Me.TextBoxRaterPhone.TabIndex = 9
        '
        'TextBoxRaterCityStateZip
        '
        Me.TextBoxRaterCityStateZip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRaterCityStateZip.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRaterCityStateZip.Location = New System.Drawing.Point(123, 133)
        Me.TextBoxRaterCityStateZip.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRaterCityStateZip.Name = "TextBoxRaterCityStateZip"
        Me.TextBoxRaterCityStateZip.Size = New System.Drawing.Size(358, 22)
        Me.TextBoxRaterCityStateZip.TabIndex = 7
        '
        'TextBoxRaterAddress
        '
        Me.TextBoxRaterAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRaterAddress.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRaterAddress.Location = New System.Drawing.Point(76, 97)
        Me.TextBoxRaterAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRaterAddress.Name = "TextBoxRaterAddress"
        Me.TextBoxRaterAddress.Size = New System.Drawing.Size(405, 22)
        Me.TextBoxRaterAddress.TabIndex = 5
        '
        'TextBoxRaterCompany
        '
        Me.TextBoxRaterCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRaterCompany.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRaterCompany.Location = New System.Drawing.Point(85, 61)
        Me.TextBoxRaterCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRaterCompany.Name = "TextBoxRaterCompany"
        Me.TextBoxRaterCompany.Size = New System.Drawing.Size(395, 22)
        Me.TextBoxRaterCompany.TabIndex = 3
        '
        'TextBoxRaterName
        '
        Me.TextBoxRaterName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRaterName.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRaterName.Location = New System.Drawing.Point(61, 25)
        Me.TextBoxRaterName.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRaterName.Name = "TextBoxRaterName"
        Me.TextBoxRaterName.Size = New System.Drawing.Size(293, 22)
        Me.TextBoxRaterName.TabIndex = 1
        '
        'LabelRaterEmail
        '
        Me.LabelRaterEmail.AutoSize = True
        Me.LabelRaterEmail.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRaterEmail.Location = New System.Drawing.Point(4, 209)
        Me.LabelRaterEmail.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRaterEmail.Name = "LabelRaterEmail"
        Me.LabelRaterEmail.Size = New System.Drawing.Size(38, 14)
        Me.LabelRaterEmail.TabIndex = 12
        Me.LabelRaterEmail.Text = "Email:"
        '
        'LabelRaterPhone
        '
        Me.LabelRaterPhone.AutoSize = True
        Me.LabelRaterPhone.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRaterPhone.Location = New System.Drawing.Point(4, 173)
        Me.LabelRaterPhone.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRaterPhone.Name = "LabelRaterPhone"
        Me.LabelRaterPhone.Size = New System.Drawing.Size(46, 14)
        Me.LabelRaterPhone.TabIndex = 8
        Me.LabelRaterPhone.Text = "Phone:"
        '
        'LabelRaterCityStateZip
        '
        Me.LabelRaterCityStateZip.AutoSize = True
        Me.LabelRaterCityStateZip.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRaterCityStateZip.Location = New System.Drawing.Point(4, 137)
        Me.LabelRaterCityStateZip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRaterCityStateZip.Name = "LabelRaterCityStateZip"
        Me.LabelRaterCityStateZip.Size = New System.Drawing.Size(97, 14)
        Me.LabelRaterCityStateZip.TabIndex = 6
        Me.LabelRaterCityStateZip.Text = "City, State, Zip: "
        '
        'LabelRaterAddress
        '
        Me.LabelRaterAddress.AutoSize = True
        Me.LabelRaterAddress.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRaterAddress.Location = New System.Drawing.Point(4, 101)
        Me.LabelRaterAddress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRaterAddress.Name = "LabelRaterAddress"
        Me.LabelRaterAddress.Size = New System.Drawing.Size(54, 14)
        Me.LabelRaterAddress.TabIndex = 4
        Me.LabelRaterAddress.Text = "Address:"
        '
        'LabelRaterCompany
        '
        Me.LabelRaterCompany.AutoSize = True
        Me.LabelRaterCompany.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRaterCompany.Location = New System.Drawing.Point(4, 65)
        Me.LabelRaterCompany.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRaterCompany.Name = "LabelRaterCompany"
        Me.LabelRaterCompany.Size = New System.Drawing.Size(61, 14)
        Me.LabelRaterCompany.TabIndex = 2
        Me.LabelRaterCompany.Text = "Company:"
        '
        'LabelRaterName
        '
        Me.LabelRaterName.AutoSize = True
        Me.LabelRaterName.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRaterName.Location = New System.Drawing.Point(4, 29)
        Me.LabelRaterName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRaterName.Name = "LabelRaterName"
        Me.LabelRaterName.Size = New System.Drawing.Size(42, 14)
        Me.LabelRaterName.TabIndex = 0
        Me.LabelRaterName.Text = "Name:"
        '
        'ButtonSaveRaterToDefaults
        '
        Me.ButtonSaveRaterToDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSaveRaterToDefaults.AutoSize = True
        Me.ButtonSaveRaterToDefaults.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonSaveRaterToDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonSaveRaterToDefaults.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonSaveRaterToDefaults.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSaveRaterToDefaults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonSaveRaterToDefaults.Location = New System.Drawing.Point(388, -1)
        Me.ButtonSaveRaterToDefaults.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSaveRaterToDefaults.Name = "ButtonSaveRaterToDefaults"
        Me.ButtonSaveRaterToDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonSaveRaterToDefaults.Size = New System.Drawing.Size(94, 24)
        Me.ButtonSaveRaterToDefaults.TabIndex = 14
        Me.ButtonSaveRaterToDefaults.TabStop = False
        Me.ButtonSaveRaterToDefaults.Text = "Set as Default"
        Me.ButtonSaveRaterToDefaults.UseVisualStyleBackColor = False
        '
        'fraRatingInfo
        '
        Me.fraRatingInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraRatingInfo.BackColor = System.Drawing.SystemColors.Control
        Me.fraRatingInfo.Controls.Add(Me.DateTimePickerRatingDate)
        Me.fraRatingInfo.Controls.Add(Me.cboRatingType)
        Me.fraRatingInfo.Controls.Add(Me.txtID)
        Me.fraRatingInfo.Controls.Add(Me.Label39)
        Me.fraRatingInfo.Controls.Add(Me.Label40)
        Me.fraRatingInfo.Controls.Add(Me.Label42)
        Me.fraRatingInfo.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRatingInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraRatingInfo.Location = New System.Drawing.Point(3, 4)
        Me.fraRatingInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.fraRatingInfo.Name = "fraRatingInfo"
        Me.fraRatingInfo.Padding = New System.Windows.Forms.Padding(0)
        Me.fraRatingInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRatingInfo.Size = New System.Drawing.Size(486, 151)
        Me.fraRatingInfo.TabIndex = 0
        Me.fraRatingInfo.TabStop = False
        Me.fraRatingInfo.Text = "Rating Information"
        '
        'DateTimePickerRatingDate
        '
        Me.DateTimePickerRatingDate.Checked = False
        Me.DateTimePickerRatingDate.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerRatingDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerRatingDate.Location = New System.Drawing.Point(55, 72)
        Me.DateTimePickerRatingDate.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerRatingDate.Name = "DateTimePickerRatingDate"
        Me.DateTimePickerRatingDate.Size = New System.Drawing.Size(129, 22)
        Me.DateTimePickerRatingDate.TabIndex = 3
        '
        'cboRatingType
        '
        Me.cboRatingType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRatingType.BackColor = System.Drawing.SystemColors.Window
        Me.cboRatingType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRatingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRatingType.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRatingType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRatingType.Location = New System.Drawing.Point(101, 34)
        Me.cboRatingType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboRatingType.Name = "cboRatingType"
        Me.cboRatingType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRatingType.Size = New System.Drawing.Size(363, 22)
        Me.cboRatingType.TabIndex = 1
        '
        'txtID
        '
        Me.txtID.AcceptsReturn = True
        Me.txtID.BackColor = System.Drawing.SystemColors.Window
        Me.txtID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID.Location = New System.Drawing.Point(49, 108)
        Me.txtID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtID.MaxLength = 0
        Me.txtID.Name = "txtID"
        Me.txtID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID.Size = New System.Drawing.Size(229, 22)
        Me.txtID.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label39.Location = New System.Drawing.Point(4, 37)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(77, 14)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Rating &Type:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(4, 112)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(36, 14)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "ID #:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Location = New System.Drawing.Point(4, 76)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(37, 14)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "&Date:"
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.SplitContainerGeneral)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 36)
        Me.tabGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(4)
        Me.tabGeneral.Size = New System.Drawing.Size(992, 605)
        Me.tabGeneral.TabIndex = 1
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'SplitContainerGeneral
        '
        Me.SplitContainerGeneral.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitContainerGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerGeneral.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerGeneral.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainerGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerGeneral.Name = "SplitContainerGeneral"
        '
        'SplitContainerGeneral.Panel1
        '
        Me.SplitContainerGeneral.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerGeneral.Panel1.Controls.Add(Me.fraOccupancy)
        Me.SplitContainerGeneral.Panel1.Controls.Add(Me.fraHouseType)
        '
        'SplitContainerGeneral.Panel2
        '
        Me.SplitContainerGeneral.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainerGeneral.Panel2.Controls.Add(Me.RadioGroupBoxWindshielding)
        Me.SplitContainerGeneral.Panel2.Controls.Add(Me.fraActualEnergy)
        Me.SplitContainerGeneral.Panel2.Controls.Add(Me.tabNotes)
        Me.SplitContainerGeneral.Size = New System.Drawing.Size(984, 597)
        Me.SplitContainerGeneral.SplitterDistance = 412
        Me.SplitContainerGeneral.SplitterWidth = 1
        Me.SplitContainerGeneral.TabIndex = 0
        '
        'fraOccupancy
        '
        Me.fraOccupancy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraOccupancy.BackColor = System.Drawing.SystemColors.Control
        Me.fraOccupancy.Controls.Add(Me.NumericTextBoxOccupants)
        Me.fraOccupancy.Controls.Add(Me.RadioGroupBoxOccupancy)
        Me.fraOccupancy.Controls.Add(Me._lbl_0)
        Me.fraOccupancy.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOccupancy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOccupancy.Location = New System.Drawing.Point(7, 7)
        Me.fraOccupancy.Margin = New System.Windows.Forms.Padding(4)
        Me.fraOccupancy.Name = "fraOccupancy"
        Me.fraOccupancy.Padding = New System.Windows.Forms.Padding(0)
        Me.fraOccupancy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOccupancy.Size = New System.Drawing.Size(399, 101)
        Me.fraOccupancy.TabIndex = 0
        Me.fraOccupancy.TabStop = False
        Me.fraOccupancy.Text = "Occupancy"
        '
        'NumericTextBoxOccupants
        '
        Me.NumericTextBoxOccupants.AllowDecimal = False
        Me.NumericTextBoxOccupants.AllowNegative = False
        Me.NumericTextBoxOccupants.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxOccupants.FormatString = ""
        Me.NumericTextBoxOccupants.Location = New System.Drawing.Point(227, 25)
        Me.NumericTextBoxOccupants.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.NumericTextBoxOccupants.Name = "NumericTextBoxOccupants"
        Me.NumericTextBoxOccupants.Size = New System.Drawing.Size(48, 22)
        Me.NumericTextBoxOccupants.TabIndex = 1
        Me.NumericTextBoxOccupants.Text = "0"
        Me.NumericTextBoxOccupants.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxOccupants.Value = CType(0, Object)
        '
        'RadioGroupBoxOccupancy
        '
        Me.RadioGroupBoxOccupancy.Controls.Add(Me.optOccupancyRental)
        Me.RadioGroupBoxOccupancy.Controls.Add(Me.optOccupancyOwner)
        Me.RadioGroupBoxOccupancy.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroupBoxOccupancy.Location = New System.Drawing.Point(41, 53)
        Me.RadioGroupBoxOccupancy.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxOccupancy.Name = "RadioGroupBoxOccupancy"
        Me.RadioGroupBoxOccupancy.Padding = New System.Windows.Forms.Padding(4)
        Me.RadioGroupBoxOccupancy.Size = New System.Drawing.Size(276, 44)
        Me.RadioGroupBoxOccupancy.TabIndex = 2
        Me.RadioGroupBoxOccupancy.TabStop = False
        Me.RadioGroupBoxOccupancy.Value = "0"
        '
        'optOccupancyRental
        '
        Me.optOccupancyRental.BackColor = System.Drawing.SystemColors.Control
        Me.optOccupancyRental.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOccupancyRental.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOccupancyRental.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOccupancyRental.Location = New System.Drawing.Point(172, 17)
        Me.optOccupancyRental.Margin = New System.Windows.Forms.Padding(4)
        Me.optOccupancyRental.Name = "optOccupancyRental"
        Me.optOccupancyRental.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOccupancyRental.Size = New System.Drawing.Size(81, 26)
        Me.optOccupancyRental.TabIndex = 1
        Me.optOccupancyRental.Tag = "1"
        Me.optOccupancyRental.Text = "Rental"
        Me.optOccupancyRental.UseVisualStyleBackColor = False
        '
        'optOccupancyOwner
        '
        Me.optOccupancyOwner.BackColor = System.Drawing.SystemColors.Control
        Me.optOccupancyOwner.Checked = True
        Me.optOccupancyOwner.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOccupancyOwner.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOccupancyOwner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOccupancyOwner.Location = New System.Drawing.Point(11, 17)
        Me.optOccupancyOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.optOccupancyOwner.Name = "optOccupancyOwner"
        Me.optOccupancyOwner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOccupancyOwner.Size = New System.Drawing.Size(153, 26)
        Me.optOccupancyOwner.TabIndex = 0
        Me.optOccupancyOwner.TabStop = True
        Me.optOccupancyOwner.Tag = "0"
        Me.optOccupancyOwner.Text = "Owner Occupied"
        Me.optOccupancyOwner.UseVisualStyleBackColor = False
        '
        '_lbl_0
        '
        Me._lbl_0.AutoSize = True
        Me._lbl_0.BackColor = System.Drawing.Color.Transparent
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_0.Location = New System.Drawing.Point(56, 29)
        Me._lbl_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(131, 14)
        Me._lbl_0.TabIndex = 0
        Me._lbl_0.Text = "Number of &Occupants:"
        '
        'fraHouseType
        '
        Me.fraHouseType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fraHouseType.BackColor = System.Drawing.SystemColors.Control
        Me.fraHouseType.Controls.Add(Me.TableLayoutPanelHouseType)
        Me.fraHouseType.Controls.Add(Me.cboHouseType)
        Me.fraHouseType.Controls.Add(Me._lbl_1)
        Me.fraHouseType.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHouseType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHouseType.Location = New System.Drawing.Point(7, 116)
        Me.fraHouseType.Margin = New System.Windows.Forms.Padding(4)
        Me.fraHouseType.Name = "fraHouseType"
        Me.fraHouseType.Padding = New System.Windows.Forms.Padding(0)
        Me.fraHouseType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHouseType.Size = New System.Drawing.Size(399, 473)
        Me.fraHouseType.TabIndex = 1
        Me.fraHouseType.TabStop = False
        Me.fraHouseType.Text = "House Type/Size"
        '
        'TableLayoutPanelHouseType
        '
        Me.TableLayoutPanelHouseType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanelHouseType.ColumnCount = 1
        Me.TableLayoutPanelHouseType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelHouseType.Controls.Add(Me.PanelMobileHomeSN, 0, 0)
        Me.TableLayoutPanelHouseType.Controls.Add(Me.ArithExpressionControlCommonWallArea, 0, 2)
        Me.TableLayoutPanelHouseType.Controls.Add(Me.ArithExpressionControlFloorArea, 0, 6)
        Me.TableLayoutPanelHouseType.Controls.Add(Me.ArithExpressionControlGarageArea, 0, 7)
        Me.TableLayoutPanelHouseType.Controls.Add(Me.PanelNumBedrooms, 0, 5)
        Me.TableLayoutPanelHouseType.Controls.Add(Me.PanelYearBuilt, 0, 4)
        Me.TableLayoutPanelHouseType.Controls.Add(Me.PanelNumLivingUnits, 0, 3)
        Me.TableLayoutPanelHouseType.Controls.Add(Me.PanelUnitLocation, 0, 1)
        ' Mono's ErrorProvider adds its icon to the control's parent, so the table must be able to grow
        Me.TableLayoutPanelHouseType.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddRows
        Me.TableLayoutPanelHouseType.Location = New System.Drawing.Point(9, 60)
        Me.TableLayoutPanelHouseType.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelHouseType.Name = "TableLayoutPanelHouseType"
        Me.TableLayoutPanelHouseType.RowCount = 8
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelHouseType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelHouseType.Size = New System.Drawing.Size(388, 412)
        Me.TableLayoutPanelHouseType.TabIndex = 2
        '
        'PanelMobileHomeSN
        '
        Me.PanelMobileHomeSN.AutoSize = True
        Me.PanelMobileHomeSN.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelMobileHomeSN.Controls.Add(Me.txtMobileSN)
        Me.PanelMobileHomeSN.Controls.Add(Me.lblMobileSN)
        Me.PanelMobileHomeSN.Location = New System.Drawing.Point(0, 0)
        Me.PanelMobileHomeSN.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelMobileHomeSN.Name = "PanelMobileHomeSN"
        Me.PanelMobileHomeSN.Size = New System.Drawing.Size(349, 31)
        Me.PanelMobileHomeSN.TabIndex = 1
        Me.PanelMobileHomeSN.Visible = False
        '
        'txtMobileSN
        '
        Me.txtMobileSN.AcceptsReturn = True
        Me.txtMobileSN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMobileSN.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileSN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMobileSN.Location = New System.Drawing.Point(160, 5)
        Me.txtMobileSN.Margin = New System.Windows.Forms.Padding(4, 4, 25, 4)
        Me.txtMobileSN.MaxLength = 0
        Me.txtMobileSN.Name = "txtMobileSN"
        Me.txtMobileSN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMobileSN.Size = New System.Drawing.Size(164, 22)
        Me.txtMobileSN.TabIndex = 1
        '
        'lblMobileSN
        '
        Me.lblMobileSN.AutoSize = True
        Me.lblMobileSN.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileSN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMobileSN.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileSN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMobileSN.Location = New System.Drawing.Point(1, 8)
        Me.lblMobileSN.Margin = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.lblMobileSN.Name = "lblMobileSN"
        Me.lblMobileSN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMobileSN.Size = New System.Drawing.Size(126, 14)
        Me.lblMobileSN.TabIndex = 2
        Me.lblMobileSN.Text = "Mobile Home Serial #:"
        '
        'ArithExpressionControlCommonWallArea
        '
        Me.ArithExpressionControlCommonWallArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArithExpressionControlCommonWallArea.ArithExpression = CType(resources.GetObject("ArithExpressionControlCommonWallArea.ArithExpression"), Object)
        Me.ArithExpressionControlCommonWallArea.ButtonText = "Calculation  Wizard..."
        Me.ArithExpressionControlCommonWallArea.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArithExpressionControlCommonWallArea.FormatString = "#,###.#"
        Me.ArithExpressionControlCommonWallArea.Location = New System.Drawing.Point(1, 65)
        Me.ArithExpressionControlCommonWallArea.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.ArithExpressionControlCommonWallArea.MinimumSize = New System.Drawing.Size(200, 75)
        Me.ArithExpressionControlCommonWallArea.Name = "ArithExpressionControlCommonWallArea"
        Me.ArithExpressionControlCommonWallArea.ShowButton = False
        Me.ArithExpressionControlCommonWallArea.Size = New System.Drawing.Size(386, 86)
        Me.ArithExpressionControlCommonWallArea.TabIndex = 3
        Me.ArithExpressionControlCommonWallArea.Title = "Common Wall Area, sq. ft. :"
        Me.ArithExpressionControlCommonWallArea.Visible = False
        '
        'ArithExpressionControlFloorArea
        '
        Me.ArithExpressionControlFloorArea.ArithExpression = CType(resources.GetObject("ArithExpressionControlFloorArea.ArithExpression"), Object)
        Me.ArithExpressionControlFloorArea.ButtonText = "Calculation  Wizard..."
        Me.ArithExpressionControlFloorArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArithExpressionControlFloorArea.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArithExpressionControlFloorArea.FormatString = "#,###.#"
        Me.ArithExpressionControlFloorArea.Location = New System.Drawing.Point(1, 252)
        Me.ArithExpressionControlFloorArea.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.ArithExpressionControlFloorArea.MinimumSize = New System.Drawing.Size(209, 75)
        Me.ArithExpressionControlFloorArea.Name = "ArithExpressionControlFloorArea"
        Me.ArithExpressionControlFloorArea.ShowButton = False
        Me.ArithExpressionControlFloorArea.Size = New System.Drawing.Size(386, 75)
        Me.ArithExpressionControlFloorArea.TabIndex = 7
        Me.ArithExpressionControlFloorArea.Title = "Living Floor Area Calculation, sq. ft. (Do Not Count Garage):"
        '
        'ArithExpressionControlGarageArea
        '
        Me.ArithExpressionControlGarageArea.ArithExpression = CType(resources.GetObject("ArithExpressionControlGarageArea.ArithExpression"), Object)
        Me.ArithExpressionControlGarageArea.ButtonText = "Calculation  Wizard..."
        Me.ArithExpressionControlGarageArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArithExpressionControlGarageArea.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArithExpressionControlGarageArea.FormatString = "#,###.#"
        Me.ArithExpressionControlGarageArea.Location = New System.Drawing.Point(1, 333)
        Me.ArithExpressionControlGarageArea.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.ArithExpressionControlGarageArea.MinimumSize = New System.Drawing.Size(209, 75)
        Me.ArithExpressionControlGarageArea.Name = "ArithExpressionControlGarageArea"
        Me.ArithExpressionControlGarageArea.ShowButton = False
        Me.ArithExpressionControlGarageArea.Size = New System.Drawing.Size(386, 78)
        Me.ArithExpressionControlGarageArea.TabIndex = 8
        Me.ArithExpressionControlGarageArea.Title = "Conditioned Garage Floor Area Calculation, sq. ft. :"
        '
        'PanelNumBedrooms
        '
        Me.PanelNumBedrooms.AutoSize = True
        Me.PanelNumBedrooms.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelNumBedrooms.Controls.Add(Me.NumericTextBoxBedrooms)
        Me.PanelNumBedrooms.Controls.Add(Me._lbl_5)
        Me.PanelNumBedrooms.Location = New System.Drawing.Point(0, 216)
        Me.PanelNumBedrooms.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelNumBedrooms.Name = "PanelNumBedrooms"
        Me.PanelNumBedrooms.Size = New System.Drawing.Size(228, 33)
        Me.PanelNumBedrooms.TabIndex = 6
        '
        'NumericTextBoxBedrooms
        '
        Me.NumericTextBoxBedrooms.AllowDecimal = False
        Me.NumericTextBoxBedrooms.AllowNegative = False
        Me.NumericTextBoxBedrooms.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericTextBoxBedrooms.FormatString = ""
        Me.NumericTextBoxBedrooms.Location = New System.Drawing.Point(151, 7)
        Me.NumericTextBoxBedrooms.Margin = New System.Windows.Forms.Padding(4, 4, 25, 4)
        Me.NumericTextBoxBedrooms.Name = "NumericTextBoxBedrooms"
        Me.NumericTextBoxBedrooms.Size = New System.Drawing.Size(52, 22)
        Me.NumericTextBoxBedrooms.TabIndex = 6
        Me.NumericTextBoxBedrooms.Text = "0"
        Me.NumericTextBoxBedrooms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericTextBoxBedrooms.Value = CType(0, Object)
        '
        '_lbl_5
        '
        Me._lbl_5.AutoSize = True
        Me._lbl_5.BackColor = System.Drawing.Color.Transparent
        Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_5.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_5.Location = New System.Drawing.Point(1, 10)
        Me._lbl_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lbl_5.Name = "_lbl_5"
        Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_5.Size = New System.Drawing.Size(127, 14)
        Me._lbl_5.TabIndex = 11
        Me._lbl_5.Text = "Number of &Bedrooms:"
        '
        'PanelYearBuilt
        '
        Me.PanelYearBuilt.AutoSize = True
        Me.PanelYearBuilt.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelYearBuilt.Controls.Add(Me.NumericTextBoxYearBuilt)
        Me.PanelYearBuilt.Controls.Add(Me._lbl_3)
        Me.PanelYearBuilt.Location = New System.Drawing.Point(0, 184)
        Me.PanelYearBuilt.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelYearBuilt.Name = "PanelYearBuilt"
    End Sub

End Class
