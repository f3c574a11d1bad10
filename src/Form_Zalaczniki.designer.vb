<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Zalaczniki
    Inherits JK_Bibliotekax_4.Form_Pusta

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Zalaczniki))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_Zapisz = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_Dokument = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button_Atrybut_Pokaz5 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Pokaz4 = New System.Windows.Forms.Button()
        Me.Button_Atrybut1 = New System.Windows.Forms.Button()
        Me.Button_Atrybut_Pokaz3 = New System.Windows.Forms.Button()
        Me.Label_Atrybut1 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Pokaz2 = New System.Windows.Forms.Button()
        Me.Label_Atrybut2 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Pokaz1 = New System.Windows.Forms.Button()
        Me.Label_Atrybut3 = New System.Windows.Forms.Label()
        Me.Button_Atrybut5 = New System.Windows.Forms.Button()
        Me.Label_Atrybut4 = New System.Windows.Forms.Label()
        Me.Button_Atrybut4 = New System.Windows.Forms.Button()
        Me.Label_Atrybut5 = New System.Windows.Forms.Label()
        Me.Button_Atrybut3 = New System.Windows.Forms.Button()
        Me.Label_Atrybut_Wartosc1 = New System.Windows.Forms.Label()
        Me.Button_Atrybut2 = New System.Windows.Forms.Button()
        Me.Label_Atrybut_Wartosc2 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Usun5 = New System.Windows.Forms.Button()
        Me.Label_Atrybut_Wartosc3 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Usun4 = New System.Windows.Forms.Button()
        Me.Label_Atrybut_Wartosc4 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Usun3 = New System.Windows.Forms.Button()
        Me.Label_Atrybut_Wartosc5 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Usun2 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_Atrybut_Usun1 = New System.Windows.Forms.Button()
        Me.Button_Zamknij = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(154, 203)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Plik JPG|*.jpg|Plik TIFF|*.tif|Plik PDF|*.pdf|Wszystkie pliki|*.*"
        '
        'Button_Zapisz
        '
        Me.Button_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zapisz.BackgroundImage = CType(resources.GetObject("Button_Zapisz.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zapisz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz.Image = Global.JK_Zalaczniki.My.Resources.Resources.ZAPISZ_OK
        Me.Button_Zapisz.Location = New System.Drawing.Point(613, 394)
        Me.Button_Zapisz.Name = "Button_Zapisz"
        Me.Button_Zapisz.Size = New System.Drawing.Size(37, 37)
        Me.Button_Zapisz.TabIndex = 27
        Me.Button_Zapisz.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 36)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(681, 352)
        Me.TableLayoutPanel1.TabIndex = 30
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label_Dokument)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(675, 40)
        Me.Panel1.TabIndex = 1
        '
        'Label_Dokument
        '
        Me.Label_Dokument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Dokument.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dokument.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_Dokument.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label_Dokument.Location = New System.Drawing.Point(3, 0)
        Me.Label_Dokument.Name = "Label_Dokument"
        Me.Label_Dokument.Size = New System.Drawing.Size(669, 40)
        Me.Label_Dokument.TabIndex = 35
        Me.Label_Dokument.Text = "Dokument : "
        Me.Label_Dokument.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Pokaz5)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Pokaz4)
        Me.Panel2.Controls.Add(Me.Button_Atrybut1)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Pokaz3)
        Me.Panel2.Controls.Add(Me.Label_Atrybut1)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Pokaz2)
        Me.Panel2.Controls.Add(Me.Label_Atrybut2)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Pokaz1)
        Me.Panel2.Controls.Add(Me.Label_Atrybut3)
        Me.Panel2.Controls.Add(Me.Button_Atrybut5)
        Me.Panel2.Controls.Add(Me.Label_Atrybut4)
        Me.Panel2.Controls.Add(Me.Button_Atrybut4)
        Me.Panel2.Controls.Add(Me.Label_Atrybut5)
        Me.Panel2.Controls.Add(Me.Button_Atrybut3)
        Me.Panel2.Controls.Add(Me.Label_Atrybut_Wartosc1)
        Me.Panel2.Controls.Add(Me.Button_Atrybut2)
        Me.Panel2.Controls.Add(Me.Label_Atrybut_Wartosc2)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Usun5)
        Me.Panel2.Controls.Add(Me.Label_Atrybut_Wartosc3)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Usun4)
        Me.Panel2.Controls.Add(Me.Label_Atrybut_Wartosc4)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Usun3)
        Me.Panel2.Controls.Add(Me.Label_Atrybut_Wartosc5)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Usun2)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Button_Atrybut_Usun1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 46)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(675, 303)
        Me.Panel2.TabIndex = 2
        '
        'Button_Atrybut_Pokaz5
        '
        Me.Button_Atrybut_Pokaz5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Pokaz5.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Pokaz5.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Pokaz5.Image = CType(resources.GetObject("Button_Atrybut_Pokaz5.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Pokaz5.Location = New System.Drawing.Point(605, 270)
        Me.Button_Atrybut_Pokaz5.Name = "Button_Atrybut_Pokaz5"
        Me.Button_Atrybut_Pokaz5.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Pokaz5.TabIndex = 61
        Me.Button_Atrybut_Pokaz5.Text = "Pokaż"
        Me.Button_Atrybut_Pokaz5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Pokaz5.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 23)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Atrybut"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Atrybut_Pokaz4
        '
        Me.Button_Atrybut_Pokaz4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Pokaz4.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Pokaz4.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Pokaz4.Image = CType(resources.GetObject("Button_Atrybut_Pokaz4.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Pokaz4.Location = New System.Drawing.Point(605, 216)
        Me.Button_Atrybut_Pokaz4.Name = "Button_Atrybut_Pokaz4"
        Me.Button_Atrybut_Pokaz4.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Pokaz4.TabIndex = 60
        Me.Button_Atrybut_Pokaz4.Text = "Pokaż"
        Me.Button_Atrybut_Pokaz4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Pokaz4.UseVisualStyleBackColor = True
        '
        'Button_Atrybut1
        '
        Me.Button_Atrybut1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut1.BackgroundImage = CType(resources.GetObject("Button_Atrybut1.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut1.Image = CType(resources.GetObject("Button_Atrybut1.Image"), System.Drawing.Image)
        Me.Button_Atrybut1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut1.Location = New System.Drawing.Point(500, 30)
        Me.Button_Atrybut1.Name = "Button_Atrybut1"
        Me.Button_Atrybut1.Size = New System.Drawing.Size(99, 48)
        Me.Button_Atrybut1.TabIndex = 35
        Me.Button_Atrybut1.Text = "Wybierz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "załącznik"
        Me.Button_Atrybut1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut1.UseVisualStyleBackColor = True
        '
        'Button_Atrybut_Pokaz3
        '
        Me.Button_Atrybut_Pokaz3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Pokaz3.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Pokaz3.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Pokaz3.Image = CType(resources.GetObject("Button_Atrybut_Pokaz3.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Pokaz3.Location = New System.Drawing.Point(605, 162)
        Me.Button_Atrybut_Pokaz3.Name = "Button_Atrybut_Pokaz3"
        Me.Button_Atrybut_Pokaz3.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Pokaz3.TabIndex = 59
        Me.Button_Atrybut_Pokaz3.Text = "Pokaż"
        Me.Button_Atrybut_Pokaz3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Pokaz3.UseVisualStyleBackColor = True
        '
        'Label_Atrybut1
        '
        Me.Label_Atrybut1.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut1.Location = New System.Drawing.Point(6, 30)
        Me.Label_Atrybut1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut1.Name = "Label_Atrybut1"
        Me.Label_Atrybut1.Size = New System.Drawing.Size(132, 24)
        Me.Label_Atrybut1.TabIndex = 36
        Me.Label_Atrybut1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut_Pokaz2
        '
        Me.Button_Atrybut_Pokaz2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Pokaz2.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Pokaz2.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Pokaz2.Image = CType(resources.GetObject("Button_Atrybut_Pokaz2.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Pokaz2.Location = New System.Drawing.Point(605, 108)
        Me.Button_Atrybut_Pokaz2.Name = "Button_Atrybut_Pokaz2"
        Me.Button_Atrybut_Pokaz2.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Pokaz2.TabIndex = 58
        Me.Button_Atrybut_Pokaz2.Text = "Pokaż"
        Me.Button_Atrybut_Pokaz2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Pokaz2.UseVisualStyleBackColor = True
        '
        'Label_Atrybut2
        '
        Me.Label_Atrybut2.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut2.Location = New System.Drawing.Point(6, 84)
        Me.Label_Atrybut2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut2.Name = "Label_Atrybut2"
        Me.Label_Atrybut2.Size = New System.Drawing.Size(132, 24)
        Me.Label_Atrybut2.TabIndex = 38
        Me.Label_Atrybut2.Text = " "
        Me.Label_Atrybut2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut_Pokaz1
        '
        Me.Button_Atrybut_Pokaz1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Pokaz1.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Pokaz1.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Pokaz1.Image = CType(resources.GetObject("Button_Atrybut_Pokaz1.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Pokaz1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Pokaz1.Location = New System.Drawing.Point(605, 54)
        Me.Button_Atrybut_Pokaz1.Name = "Button_Atrybut_Pokaz1"
        Me.Button_Atrybut_Pokaz1.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Pokaz1.TabIndex = 57
        Me.Button_Atrybut_Pokaz1.Text = "Pokaż"
        Me.Button_Atrybut_Pokaz1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Pokaz1.UseVisualStyleBackColor = True
        '
        'Label_Atrybut3
        '
        Me.Label_Atrybut3.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut3.Location = New System.Drawing.Point(6, 138)
        Me.Label_Atrybut3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut3.Name = "Label_Atrybut3"
        Me.Label_Atrybut3.Size = New System.Drawing.Size(132, 24)
        Me.Label_Atrybut3.TabIndex = 39
        Me.Label_Atrybut3.Text = " "
        Me.Label_Atrybut3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut5
        '
        Me.Button_Atrybut5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut5.BackgroundImage = CType(resources.GetObject("Button_Atrybut5.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut5.Image = CType(resources.GetObject("Button_Atrybut5.Image"), System.Drawing.Image)
        Me.Button_Atrybut5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut5.Location = New System.Drawing.Point(500, 246)
        Me.Button_Atrybut5.Name = "Button_Atrybut5"
        Me.Button_Atrybut5.Size = New System.Drawing.Size(99, 48)
        Me.Button_Atrybut5.TabIndex = 56
        Me.Button_Atrybut5.Text = "Wybierz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "załącznik"
        Me.Button_Atrybut5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut5.UseVisualStyleBackColor = True
        '
        'Label_Atrybut4
        '
        Me.Label_Atrybut4.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut4.Location = New System.Drawing.Point(6, 192)
        Me.Label_Atrybut4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut4.Name = "Label_Atrybut4"
        Me.Label_Atrybut4.Size = New System.Drawing.Size(132, 24)
        Me.Label_Atrybut4.TabIndex = 40
        Me.Label_Atrybut4.Text = " "
        Me.Label_Atrybut4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut4
        '
        Me.Button_Atrybut4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut4.BackgroundImage = CType(resources.GetObject("Button_Atrybut4.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut4.Image = CType(resources.GetObject("Button_Atrybut4.Image"), System.Drawing.Image)
        Me.Button_Atrybut4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut4.Location = New System.Drawing.Point(500, 192)
        Me.Button_Atrybut4.Name = "Button_Atrybut4"
        Me.Button_Atrybut4.Size = New System.Drawing.Size(99, 48)
        Me.Button_Atrybut4.TabIndex = 55
        Me.Button_Atrybut4.Text = "Wybierz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "załącznik"
        Me.Button_Atrybut4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut4.UseVisualStyleBackColor = True
        '
        'Label_Atrybut5
        '
        Me.Label_Atrybut5.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut5.Location = New System.Drawing.Point(6, 246)
        Me.Label_Atrybut5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut5.Name = "Label_Atrybut5"
        Me.Label_Atrybut5.Size = New System.Drawing.Size(132, 24)
        Me.Label_Atrybut5.TabIndex = 41
        Me.Label_Atrybut5.Text = " "
        Me.Label_Atrybut5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut3
        '
        Me.Button_Atrybut3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut3.BackgroundImage = CType(resources.GetObject("Button_Atrybut3.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut3.Image = CType(resources.GetObject("Button_Atrybut3.Image"), System.Drawing.Image)
        Me.Button_Atrybut3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut3.Location = New System.Drawing.Point(500, 138)
        Me.Button_Atrybut3.Name = "Button_Atrybut3"
        Me.Button_Atrybut3.Size = New System.Drawing.Size(99, 48)
        Me.Button_Atrybut3.TabIndex = 54
        Me.Button_Atrybut3.Text = "Wybierz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "załącznik"
        Me.Button_Atrybut3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut3.UseVisualStyleBackColor = True
        '
        'Label_Atrybut_Wartosc1
        '
        Me.Label_Atrybut_Wartosc1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Atrybut_Wartosc1.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut_Wartosc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut_Wartosc1.Location = New System.Drawing.Point(144, 30)
        Me.Label_Atrybut_Wartosc1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut_Wartosc1.Name = "Label_Atrybut_Wartosc1"
        Me.Label_Atrybut_Wartosc1.Size = New System.Drawing.Size(350, 48)
        Me.Label_Atrybut_Wartosc1.TabIndex = 42
        Me.Label_Atrybut_Wartosc1.Text = " "
        Me.Label_Atrybut_Wartosc1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut2
        '
        Me.Button_Atrybut2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut2.BackgroundImage = CType(resources.GetObject("Button_Atrybut2.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut2.Image = CType(resources.GetObject("Button_Atrybut2.Image"), System.Drawing.Image)
        Me.Button_Atrybut2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut2.Location = New System.Drawing.Point(500, 84)
        Me.Button_Atrybut2.Name = "Button_Atrybut2"
        Me.Button_Atrybut2.Size = New System.Drawing.Size(99, 48)
        Me.Button_Atrybut2.TabIndex = 53
        Me.Button_Atrybut2.Text = "Wybierz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "załącznik"
        Me.Button_Atrybut2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut2.UseVisualStyleBackColor = True
        '
        'Label_Atrybut_Wartosc2
        '
        Me.Label_Atrybut_Wartosc2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Atrybut_Wartosc2.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut_Wartosc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut_Wartosc2.Location = New System.Drawing.Point(144, 84)
        Me.Label_Atrybut_Wartosc2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut_Wartosc2.Name = "Label_Atrybut_Wartosc2"
        Me.Label_Atrybut_Wartosc2.Size = New System.Drawing.Size(350, 48)
        Me.Label_Atrybut_Wartosc2.TabIndex = 43
        Me.Label_Atrybut_Wartosc2.Text = " "
        Me.Label_Atrybut_Wartosc2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut_Usun5
        '
        Me.Button_Atrybut_Usun5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Usun5.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Usun5.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Usun5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Usun5.Image = CType(resources.GetObject("Button_Atrybut_Usun5.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Usun5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Usun5.Location = New System.Drawing.Point(605, 246)
        Me.Button_Atrybut_Usun5.Name = "Button_Atrybut_Usun5"
        Me.Button_Atrybut_Usun5.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Usun5.TabIndex = 52
        Me.Button_Atrybut_Usun5.Text = "Usuń"
        Me.Button_Atrybut_Usun5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Usun5.UseVisualStyleBackColor = True
        '
        'Label_Atrybut_Wartosc3
        '
        Me.Label_Atrybut_Wartosc3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Atrybut_Wartosc3.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut_Wartosc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut_Wartosc3.Location = New System.Drawing.Point(144, 138)
        Me.Label_Atrybut_Wartosc3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut_Wartosc3.Name = "Label_Atrybut_Wartosc3"
        Me.Label_Atrybut_Wartosc3.Size = New System.Drawing.Size(350, 48)
        Me.Label_Atrybut_Wartosc3.TabIndex = 44
        Me.Label_Atrybut_Wartosc3.Text = " "
        Me.Label_Atrybut_Wartosc3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut_Usun4
        '
        Me.Button_Atrybut_Usun4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Usun4.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Usun4.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Usun4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Usun4.Image = CType(resources.GetObject("Button_Atrybut_Usun4.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Usun4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Usun4.Location = New System.Drawing.Point(605, 192)
        Me.Button_Atrybut_Usun4.Name = "Button_Atrybut_Usun4"
        Me.Button_Atrybut_Usun4.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Usun4.TabIndex = 51
        Me.Button_Atrybut_Usun4.Text = "Usuń"
        Me.Button_Atrybut_Usun4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Usun4.UseVisualStyleBackColor = True
        '
        'Label_Atrybut_Wartosc4
        '
        Me.Label_Atrybut_Wartosc4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Atrybut_Wartosc4.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut_Wartosc4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut_Wartosc4.Location = New System.Drawing.Point(144, 192)
        Me.Label_Atrybut_Wartosc4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut_Wartosc4.Name = "Label_Atrybut_Wartosc4"
        Me.Label_Atrybut_Wartosc4.Size = New System.Drawing.Size(350, 48)
        Me.Label_Atrybut_Wartosc4.TabIndex = 45
        Me.Label_Atrybut_Wartosc4.Text = " "
        Me.Label_Atrybut_Wartosc4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut_Usun3
        '
        Me.Button_Atrybut_Usun3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Usun3.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Usun3.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Usun3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Usun3.Image = CType(resources.GetObject("Button_Atrybut_Usun3.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Usun3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Usun3.Location = New System.Drawing.Point(605, 138)
        Me.Button_Atrybut_Usun3.Name = "Button_Atrybut_Usun3"
        Me.Button_Atrybut_Usun3.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Usun3.TabIndex = 50
        Me.Button_Atrybut_Usun3.Text = "Usuń"
        Me.Button_Atrybut_Usun3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Usun3.UseVisualStyleBackColor = True
        '
        'Label_Atrybut_Wartosc5
        '
        Me.Label_Atrybut_Wartosc5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Atrybut_Wartosc5.BackColor = System.Drawing.Color.White
        Me.Label_Atrybut_Wartosc5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Atrybut_Wartosc5.Location = New System.Drawing.Point(144, 246)
        Me.Label_Atrybut_Wartosc5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_Atrybut_Wartosc5.Name = "Label_Atrybut_Wartosc5"
        Me.Label_Atrybut_Wartosc5.Size = New System.Drawing.Size(350, 48)
        Me.Label_Atrybut_Wartosc5.TabIndex = 46
        Me.Label_Atrybut_Wartosc5.Text = " "
        Me.Label_Atrybut_Wartosc5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Atrybut_Usun2
        '
        Me.Button_Atrybut_Usun2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Usun2.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Usun2.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Usun2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Usun2.Image = CType(resources.GetObject("Button_Atrybut_Usun2.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Usun2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Usun2.Location = New System.Drawing.Point(605, 84)
        Me.Button_Atrybut_Usun2.Name = "Button_Atrybut_Usun2"
        Me.Button_Atrybut_Usun2.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Usun2.TabIndex = 49
        Me.Button_Atrybut_Usun2.Text = "Usuń"
        Me.Button_Atrybut_Usun2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Usun2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(144, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(352, 23)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Wartość atrybutu"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Atrybut_Usun1
        '
        Me.Button_Atrybut_Usun1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Atrybut_Usun1.BackgroundImage = CType(resources.GetObject("Button_Atrybut_Usun1.BackgroundImage"), System.Drawing.Image)
        Me.Button_Atrybut_Usun1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Atrybut_Usun1.Image = CType(resources.GetObject("Button_Atrybut_Usun1.Image"), System.Drawing.Image)
        Me.Button_Atrybut_Usun1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Atrybut_Usun1.Location = New System.Drawing.Point(605, 30)
        Me.Button_Atrybut_Usun1.Name = "Button_Atrybut_Usun1"
        Me.Button_Atrybut_Usun1.Size = New System.Drawing.Size(61, 24)
        Me.Button_Atrybut_Usun1.TabIndex = 48
        Me.Button_Atrybut_Usun1.Text = "Usuń"
        Me.Button_Atrybut_Usun1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Atrybut_Usun1.UseVisualStyleBackColor = True
        '
        'Button_Zamknij
        '
        Me.Button_Zamknij.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zamknij.BackgroundImage = CType(resources.GetObject("Button_Zamknij.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zamknij.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknij.Image = Global.JK_Zalaczniki.My.Resources.Resources.ZAMKNIJ
        Me.Button_Zamknij.Location = New System.Drawing.Point(656, 394)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(37, 37)
        Me.Button_Zamknij.TabIndex = 26
        Me.Button_Zamknij.UseVisualStyleBackColor = True
        '
        'Form_Zalaczniki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(705, 469)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Button_Zamknij)
        Me.Controls.Add(Me.Button_Zapisz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(594, 319)
        Me.Name = "Form_Zalaczniki"
        Me.Text = "Załączniki"
        Me.Controls.SetChildIndex(Me.Button_Zapisz, 0)
        Me.Controls.SetChildIndex(Me.Button_Zamknij, 0)
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label_Dokument As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button_Atrybut_Pokaz5 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Pokaz4 As System.Windows.Forms.Button
    Friend WithEvents Button_Atrybut1 As System.Windows.Forms.Button
    Friend WithEvents Button_Atrybut_Pokaz3 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut1 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Pokaz2 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut2 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Pokaz1 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut3 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut5 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut4 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut4 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut5 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut3 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut_Wartosc1 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut2 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut_Wartosc2 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Usun5 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut_Wartosc3 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Usun4 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut_Wartosc4 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Usun3 As System.Windows.Forms.Button
    Friend WithEvents Label_Atrybut_Wartosc5 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Usun2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button_Atrybut_Usun1 As System.Windows.Forms.Button
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button

End Class
