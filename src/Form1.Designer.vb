<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.Button30 = New System.Windows.Forms.Button
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.Button31 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Button32 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button21 = New System.Windows.Forms.Button
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        Me.SerialPort1.ReadTimeout = 1000
        Me.Timer2.Interval = 1000
        Me.Timer3.Interval = 500
        Me.Timer4.Interval = 500
        Me.SaveFileDialog1.Filter = "Text files (*.txt)|*.txt"
        Me.ComboBox1.Location = New System.Drawing.Point(12, 13)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(140, 21)
        Me.Button1.Location = New System.Drawing.Point(160, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Connect"
        Me.Button2.Location = New System.Drawing.Point(240, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Disconnect"
        Me.Button28.Location = New System.Drawing.Point(320, 12)
        Me.Button28.Name = "Button28"
        Me.Button28.Text = "About"
        Me.Button3.Location = New System.Drawing.Point(12, 50)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "DCV 1"
        Me.Button4.Location = New System.Drawing.Point(92, 50)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "DCV 2"
        Me.Button5.Location = New System.Drawing.Point(172, 50)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "DCmA"
        Me.Button6.Location = New System.Drawing.Point(252, 50)
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "TC 1"
        Me.Button7.Location = New System.Drawing.Point(332, 50)
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "TC 2"
        Me.Button11.Location = New System.Drawing.Point(12, 85)
        Me.Button11.Name = "Button11"
        Me.Button11.Text = "ON"
        Me.Button12.Location = New System.Drawing.Point(92, 85)
        Me.Button12.Name = "Button12"
        Me.Button12.Text = "OFF"
        Me.Label12.Location = New System.Drawing.Point(180, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "OVER LOAD"
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Visible = False
        Me.Label12.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(280, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "LOW BATTERY"
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Visible = False
        Me.Label14.AutoSize = True
        Me.GroupBox2.Location = New System.Drawing.Point(12, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(395, 110)
        Me.GroupBox2.Text = "Setting"
        Me.TextBox33.Location = New System.Drawing.Point(15, 22)
        Me.TextBox33.Name = "TextBox33"
        Me.GroupBox2.Controls.Add(Me.TextBox33)
        Me.Button30.Location = New System.Drawing.Point(125, 20)
        Me.Button30.Name = "Button30"
        Me.Button30.Text = "Set"
        Me.GroupBox2.Controls.Add(Me.Button30)
        Me.TextBox35.Location = New System.Drawing.Point(15, 50)
        Me.TextBox35.Name = "TextBox35"
        Me.GroupBox2.Controls.Add(Me.TextBox35)
        Me.Button31.Location = New System.Drawing.Point(125, 48)
        Me.Button31.Name = "Button31"
        Me.Button31.Text = "Set"
        Me.GroupBox2.Controls.Add(Me.Button31)
        Me.Label13.Location = New System.Drawing.Point(12, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Type"
        Me.Label13.AutoSize = True
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.ComboBox2.Location = New System.Drawing.Point(50, 78)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox2.Items.AddRange(New Object() {"K", "J", "T", "E", "N", "R", "S", "B"})
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.TextBox37.Location = New System.Drawing.Point(105, 78)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(80, 20)
        Me.GroupBox2.Controls.Add(Me.TextBox37)
        Me.Button32.Location = New System.Drawing.Point(190, 76)
        Me.Button32.Name = "Button32"
        Me.Button32.Text = "Set"
        Me.GroupBox2.Controls.Add(Me.Button32)
        Me.Label5.Location = New System.Drawing.Point(12, 245)
        Me.Label5.Name = "Label5"
        Me.Label11.Location = New System.Drawing.Point(115, 245)
        Me.Label11.Name = "Label11"
        Me.Button27.Location = New System.Drawing.Point(220, 240)
        Me.Button27.Name = "Button27"
        Me.Button27.Text = "Monitor"
        Me.Button18.Location = New System.Drawing.Point(12, 280)
        Me.Button18.Name = "Button18"
        Me.Button18.Text = "OFF"
        Me.Button14.Location = New System.Drawing.Point(92, 280)
        Me.Button14.Name = "Button14"
        Me.Button14.Text = "DCV 1"
        Me.Button15.Location = New System.Drawing.Point(172, 280)
        Me.Button15.Name = "Button15"
        Me.Button15.Text = "DCV 2"
        Me.Button16.Location = New System.Drawing.Point(252, 280)
        Me.Button16.Name = "Button16"
        Me.Button16.Text = "DCmA"
        Me.Button17.Location = New System.Drawing.Point(332, 280)
        Me.Button17.Name = "Button17"
        Me.Button17.Text = "TC"
        Me.Label8.Location = New System.Drawing.Point(12, 320)
        Me.Label8.Name = "Label8"
        Me.Label16.Location = New System.Drawing.Point(115, 320)
        Me.Label16.Name = "Label16"
        Me.Button13.Location = New System.Drawing.Point(220, 315)
        Me.Button13.Name = "Button13"
        Me.Button13.Text = "Zero"
        Me.Button26.Location = New System.Drawing.Point(300, 315)
        Me.Button26.Name = "Button26"
        Me.Button26.Text = "Measure"
        Me.Label6.Location = New System.Drawing.Point(475, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Command"
        Me.Label6.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(610, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Time (s)"
        Me.Label7.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(430, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox1.Text = "1"
        Me.TextBox2.Location = New System.Drawing.Point(475, 32)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(130, 20)
        Me.TextBox3.Location = New System.Drawing.Point(610, 32)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox2.Location = New System.Drawing.Point(430, 58)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox2.Text = "2"
        Me.TextBox4.Location = New System.Drawing.Point(475, 58)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(130, 20)
        Me.TextBox5.Location = New System.Drawing.Point(610, 58)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox3.Location = New System.Drawing.Point(430, 84)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox3.Text = "3"
        Me.TextBox6.Location = New System.Drawing.Point(475, 84)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(130, 20)
        Me.TextBox7.Location = New System.Drawing.Point(610, 84)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox4.Location = New System.Drawing.Point(430, 110)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox4.Text = "4"
        Me.TextBox8.Location = New System.Drawing.Point(475, 110)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(130, 20)
        Me.TextBox9.Location = New System.Drawing.Point(610, 110)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox5.Location = New System.Drawing.Point(430, 136)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox5.Text = "5"
        Me.TextBox10.Location = New System.Drawing.Point(475, 136)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(130, 20)
        Me.TextBox11.Location = New System.Drawing.Point(610, 136)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox6.Location = New System.Drawing.Point(430, 162)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox6.Text = "6"
        Me.TextBox12.Location = New System.Drawing.Point(475, 162)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(130, 20)
        Me.TextBox13.Location = New System.Drawing.Point(610, 162)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox7.Location = New System.Drawing.Point(430, 188)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox7.Text = "7"
        Me.TextBox14.Location = New System.Drawing.Point(475, 188)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(130, 20)
        Me.TextBox15.Location = New System.Drawing.Point(610, 188)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox8.Location = New System.Drawing.Point(430, 214)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox8.Text = "8"
        Me.TextBox16.Location = New System.Drawing.Point(475, 214)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(130, 20)
        Me.TextBox17.Location = New System.Drawing.Point(610, 214)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox9.Location = New System.Drawing.Point(430, 240)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox9.Text = "9"
        Me.TextBox18.Location = New System.Drawing.Point(475, 240)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(130, 20)
        Me.TextBox19.Location = New System.Drawing.Point(610, 240)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox10.Location = New System.Drawing.Point(430, 266)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox10.Text = "10"
        Me.TextBox20.Location = New System.Drawing.Point(475, 266)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(130, 20)
        Me.TextBox21.Location = New System.Drawing.Point(610, 266)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox11.Location = New System.Drawing.Point(430, 292)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox11.Text = "11"
        Me.TextBox22.Location = New System.Drawing.Point(475, 292)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(130, 20)
        Me.TextBox23.Location = New System.Drawing.Point(610, 292)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox12.Location = New System.Drawing.Point(430, 318)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox12.Text = "12"
        Me.TextBox24.Location = New System.Drawing.Point(475, 318)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(130, 20)
        Me.TextBox25.Location = New System.Drawing.Point(610, 318)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox13.Location = New System.Drawing.Point(430, 344)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox13.Text = "13"
        Me.TextBox26.Location = New System.Drawing.Point(475, 344)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(130, 20)
        Me.TextBox27.Location = New System.Drawing.Point(610, 344)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox14.Location = New System.Drawing.Point(430, 370)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox14.Text = "14"
        Me.TextBox28.Location = New System.Drawing.Point(475, 370)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(130, 20)
        Me.TextBox29.Location = New System.Drawing.Point(610, 370)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox15.Location = New System.Drawing.Point(430, 396)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(45, 20)
        Me.CheckBox15.Text = "15"
        Me.TextBox30.Location = New System.Drawing.Point(475, 396)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(130, 20)
        Me.TextBox31.Location = New System.Drawing.Point(610, 396)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(60, 20)
        Me.Label9.Location = New System.Drawing.Point(430, 433)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Repeat"
        Me.Label9.AutoSize = True
        Me.TextBox32.Location = New System.Drawing.Point(480, 430)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(50, 20)
        Me.Label10.Location = New System.Drawing.Point(535, 433)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "times"
        Me.Label10.AutoSize = True
        Me.Button19.Location = New System.Drawing.Point(430, 460)
        Me.Button19.Name = "Button19"
        Me.Button19.Text = "Start"
        Me.Button24.Location = New System.Drawing.Point(510, 460)
        Me.Button24.Name = "Button24"
        Me.Button24.Text = "Stop"
        Me.Button8.Location = New System.Drawing.Point(430, 490)
        Me.Button8.Name = "Button8"
        Me.Button8.Text = "All On"
        Me.Button9.Location = New System.Drawing.Point(510, 490)
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "All Off"
        Me.Button10.Location = New System.Drawing.Point(590, 490)
        Me.Button10.Name = "Button10"
        Me.Button10.Text = "Clear"
        Me.TextBox1.Location = New System.Drawing.Point(690, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.Button21.Location = New System.Drawing.Point(895, 12)
        Me.Button21.Name = "Button21"
        Me.Button21.Text = "Send"
        Me.RichTextBox1.Location = New System.Drawing.Point(690, 40)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(140, 400)
        Me.RichTextBox2.Location = New System.Drawing.Point(835, 40)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(140, 400)
        Me.CheckBox16.Location = New System.Drawing.Point(690, 452)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Text = "Time stamp"
        Me.CheckBox16.AutoSize = True
        Me.Button22.Location = New System.Drawing.Point(790, 450)
        Me.Button22.Name = "Button22"
        Me.Button22.Text = "Save"
        Me.Button20.Location = New System.Drawing.Point(870, 450)
        Me.Button20.Name = "Button20"
        Me.Button20.Text = "Clear"
        Me.Button23.Location = New System.Drawing.Point(690, 480)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(110, 23)
        Me.Button23.Text = "Command List"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 525)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.CheckBox14)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.CheckBox15)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Controls.Add(Me.CheckBox16)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button23)
        Me.Name = "Form1"
        Me.Text = "SS7012 Sample Software"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button28 As System.Windows.Forms.Button
End Class
