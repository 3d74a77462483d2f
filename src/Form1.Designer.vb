<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLerXML_XElement = New System.Windows.Forms.Button()
        Me.btnLerXMLXDocument = New System.Windows.Forms.Button()
        Me.txtXML = New System.Windows.Forms.TextBox()
        Me.btnLerElemento = New System.Windows.Forms.Button()
        Me.btnAcessarMultiplosElementos = New System.Windows.Forms.Button()
        Me.btnElementoAtributo = New System.Windows.Forms.Button()
        Me.btnAcharElemento = New System.Windows.Forms.Button()
        Me.btnOrdenarElementos = New System.Windows.Forms.Button()
        Me.btnCriaSalvaXML = New System.Windows.Forms.Button()
        Me.btnProcurarElemento = New System.Windows.Forms.Button()
        Me.btnNovoElemento = New System.Windows.Forms.Button()
        Me.btnNovoAtributo = New System.Windows.Forms.Button()
        Me.btnSubstituirElemento = New System.Windows.Forms.Button()
        Me.btnDeletaElemento = New System.Windows.Forms.Button()
        Me.btnRemoverAtributo = New System.Windows.Forms.Button()
        Me.btnRemoverElementos = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Resultado"
        '
        'btnLerXML_XElement
        '
        Me.btnLerXML_XElement.Location = New System.Drawing.Point(19, 342)
        Me.btnLerXML_XElement.Name = "btnLerXML_XElement"
        Me.btnLerXML_XElement.Size = New System.Drawing.Size(196, 29)
        Me.btnLerXML_XElement.TabIndex = 2
        Me.btnLerXML_XElement.Text = "Ler arquivos XML - XElement"
        Me.btnLerXML_XElement.UseVisualStyleBackColor = True
        '
        'btnLerXMLXDocument
        '
        Me.btnLerXMLXDocument.Location = New System.Drawing.Point(235, 342)
        Me.btnLerXMLXDocument.Name = "btnLerXMLXDocument"
        Me.btnLerXMLXDocument.Size = New System.Drawing.Size(196, 29)
        Me.btnLerXMLXDocument.TabIndex = 3
        Me.btnLerXMLXDocument.Text = "Ler Arquivos XML - XDocument"
        Me.btnLerXMLXDocument.UseVisualStyleBackColor = True
        '
        'txtXML
        '
        Me.txtXML.Location = New System.Drawing.Point(19, 32)
        Me.txtXML.Multiline = True
        Me.txtXML.Name = "txtXML"
        Me.txtXML.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtXML.Size = New System.Drawing.Size(412, 304)
        Me.txtXML.TabIndex = 4
        '
        'btnLerElemento
        '
        Me.btnLerElemento.Location = New System.Drawing.Point(19, 377)
        Me.btnLerElemento.Name = "btnLerElemento"
        Me.btnLerElemento.Size = New System.Drawing.Size(196, 29)
        Me.btnLerElemento.TabIndex = 5
        Me.btnLerElemento.Text = "Acessar um único elemento"
        Me.btnLerElemento.UseVisualStyleBackColor = True
        '
        'btnAcessarMultiplosElementos
        '
        Me.btnAcessarMultiplosElementos.Location = New System.Drawing.Point(235, 377)
        Me.btnAcessarMultiplosElementos.Name = "btnAcessarMultiplosElementos"
        Me.btnAcessarMultiplosElementos.Size = New System.Drawing.Size(196, 29)
        Me.btnAcessarMultiplosElementos.TabIndex = 6
        Me.btnAcessarMultiplosElementos.Text = "Acessar núltiplos elementos"
        Me.btnAcessarMultiplosElementos.UseVisualStyleBackColor = True
        '
        'btnElementoAtributo
        '
        Me.btnElementoAtributo.Location = New System.Drawing.Point(19, 412)
        Me.btnElementoAtributo.Name = "btnElementoAtributo"
        Me.btnElementoAtributo.Size = New System.Drawing.Size(196, 41)
        Me.btnElementoAtributo.TabIndex = 7
        Me.btnElementoAtributo.Text = "Acessar Elementos a partir de um atributo"
        Me.btnElementoAtributo.UseVisualStyleBackColor = True
        '
        'btnAcharElemento
        '
        Me.btnAcharElemento.Location = New System.Drawing.Point(235, 413)
        Me.btnAcharElemento.Name = "btnAcharElemento"
        Me.btnAcharElemento.Size = New System.Drawing.Size(196, 40)
        Me.btnAcharElemento.TabIndex = 8
        Me.btnAcharElemento.Text = "Acessar um Elemento em outro Elemento"
        Me.btnAcharElemento.UseVisualStyleBackColor = True
        '
        'btnOrdenarElementos
        '
        Me.btnOrdenarElementos.Location = New System.Drawing.Point(19, 459)
        Me.btnOrdenarElementos.Name = "btnOrdenarElementos"
        Me.btnOrdenarElementos.Size = New System.Drawing.Size(196, 38)
        Me.btnOrdenarElementos.TabIndex = 9
        Me.btnOrdenarElementos.Text = "Ordenar Elementos"
        Me.btnOrdenarElementos.UseVisualStyleBackColor = True
        '
        'btnCriaSalvaXML
        '
        Me.btnCriaSalvaXML.Location = New System.Drawing.Point(235, 459)
        Me.btnCriaSalvaXML.Name = "btnCriaSalvaXML"
        Me.btnCriaSalvaXML.Size = New System.Drawing.Size(196, 38)
        Me.btnCriaSalvaXML.TabIndex = 10
        Me.btnCriaSalvaXML.Text = "Criar e Salvar documento XML"
        Me.btnCriaSalvaXML.UseVisualStyleBackColor = True
        '
        'btnProcurarElemento
        '
        Me.btnProcurarElemento.Location = New System.Drawing.Point(19, 503)
        Me.btnProcurarElemento.Name = "btnProcurarElemento"
        Me.btnProcurarElemento.Size = New System.Drawing.Size(196, 30)
        Me.btnProcurarElemento.TabIndex = 11
        Me.btnProcurarElemento.Text = "Procurar Elemento com uma condição"
        Me.btnProcurarElemento.UseVisualStyleBackColor = True
        '
        'btnNovoElemento
        '
        Me.btnNovoElemento.Location = New System.Drawing.Point(235, 503)
        Me.btnNovoElemento.Name = "btnNovoElemento"
        Me.btnNovoElemento.Size = New System.Drawing.Size(196, 30)
        Me.btnNovoElemento.TabIndex = 12
        Me.btnNovoElemento.Text = "Incluir um novo Elemento"
        Me.btnNovoElemento.UseVisualStyleBackColor = True
        '
        'btnNovoAtributo
        '
        Me.btnNovoAtributo.Location = New System.Drawing.Point(19, 540)
        Me.btnNovoAtributo.Name = "btnNovoAtributo"
        Me.btnNovoAtributo.Size = New System.Drawing.Size(196, 29)
        Me.btnNovoAtributo.TabIndex = 13
        Me.btnNovoAtributo.Text = "Incluir Novo Atributo"
        Me.btnNovoAtributo.UseVisualStyleBackColor = True
        '
        'btnSubstituirElemento
        '
        Me.btnSubstituirElemento.Location = New System.Drawing.Point(235, 540)
        Me.btnSubstituirElemento.Name = "btnSubstituirElemento"
        Me.btnSubstituirElemento.Size = New System.Drawing.Size(196, 29)
        Me.btnSubstituirElemento.TabIndex = 14
        Me.btnSubstituirElemento.Text = "Substituir conteúdo de Elemento"
        Me.btnSubstituirElemento.UseVisualStyleBackColor = True
        '
        'btnDeletaElemento
        '
        Me.btnDeletaElemento.Location = New System.Drawing.Point(19, 575)
        Me.btnDeletaElemento.Name = "btnDeletaElemento"
        Me.btnDeletaElemento.Size = New System.Drawing.Size(196, 33)
        Me.btnDeletaElemento.TabIndex = 15
        Me.btnDeletaElemento.Text = "Deletando um Elemento"
        Me.btnDeletaElemento.UseVisualStyleBackColor = True
        '
        'btnRemoverAtributo
        '
        Me.btnRemoverAtributo.Location = New System.Drawing.Point(235, 575)
        Me.btnRemoverAtributo.Name = "btnRemoverAtributo"
        Me.btnRemoverAtributo.Size = New System.Drawing.Size(196, 33)
        Me.btnRemoverAtributo.TabIndex = 15
        Me.btnRemoverAtributo.Text = "Remover um Atributo"
        Me.btnRemoverAtributo.UseVisualStyleBackColor = True
        '
        'btnRemoverElementos
        '
        Me.btnRemoverElementos.Location = New System.Drawing.Point(18, 614)
        Me.btnRemoverElementos.Name = "btnRemoverElementos"
        Me.btnRemoverElementos.Size = New System.Drawing.Size(197, 33)
        Me.btnRemoverElementos.TabIndex = 16
        Me.btnRemoverElementos.Text = "Removendo um número de Elementos"
        Me.btnRemoverElementos.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(450, 656)
        Me.Controls.Add(Me.btnRemoverElementos)
        Me.Controls.Add(Me.btnRemoverAtributo)
        Me.Controls.Add(Me.btnDeletaElemento)
        Me.Controls.Add(Me.btnSubstituirElemento)
        Me.Controls.Add(Me.btnNovoAtributo)
        Me.Controls.Add(Me.btnNovoElemento)
        Me.Controls.Add(Me.btnProcurarElemento)
        Me.Controls.Add(Me.btnCriaSalvaXML)
        Me.Controls.Add(Me.btnOrdenarElementos)
        Me.Controls.Add(Me.btnAcharElemento)
        Me.Controls.Add(Me.btnElementoAtributo)
        Me.Controls.Add(Me.btnAcessarMultiplosElementos)
        Me.Controls.Add(Me.btnLerElemento)
        Me.Controls.Add(Me.txtXML)
        Me.Controls.Add(Me.btnLerXMLXDocument)
        Me.Controls.Add(Me.btnLerXML_XElement)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "LINQ To XML - Operações básicas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLerXML_XElement As System.Windows.Forms.Button
    Friend WithEvents btnLerXMLXDocument As System.Windows.Forms.Button
    Friend WithEvents txtXML As System.Windows.Forms.TextBox
    Friend WithEvents btnLerElemento As System.Windows.Forms.Button
    Friend WithEvents btnAcessarMultiplosElementos As System.Windows.Forms.Button
    Friend WithEvents btnElementoAtributo As System.Windows.Forms.Button
    Friend WithEvents btnAcharElemento As System.Windows.Forms.Button
    Friend WithEvents btnOrdenarElementos As System.Windows.Forms.Button
    Friend WithEvents btnCriaSalvaXML As System.Windows.Forms.Button
    Friend WithEvents btnProcurarElemento As System.Windows.Forms.Button
    Friend WithEvents btnNovoElemento As System.Windows.Forms.Button
    Friend WithEvents btnNovoAtributo As System.Windows.Forms.Button
    Friend WithEvents btnSubstituirElemento As System.Windows.Forms.Button
    Friend WithEvents btnDeletaElemento As System.Windows.Forms.Button
    Friend WithEvents btnRemoverAtributo As System.Windows.Forms.Button
    Friend WithEvents btnRemoverElementos As System.Windows.Forms.Button

End Class
