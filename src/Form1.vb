' Each button reloads Funcionarios.xml from two folders above the working directory, queries or
' edits the tree in memory, and writes the result into txtXML. The handlers share no state except
' that text box. Edits are never written back to the source file, so each click starts again from
' the file as it is on disk. Some handlers replace the box's text first and others append to it,
' so what the box shows depends on the order of clicks. One handler instead builds a new document
' and saves it to a fixed absolute path.
Imports System.IO
Imports System.Xml

Public Class Form1

    Private Sub btnLerXML_XElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLerXML_XElement.Click

        ' XElement.Load returns the root element, so Elements walks the root's direct children and
        ' prints each one separately.
        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        For Each elemento As XElement In funciXML.Elements

            txtXML.Text = txtXML.Text & elemento.ToString & vbNewLine

        Next

    End Sub

    Private Sub btnLerXMLXDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLerXMLXDocument.Click

        ' An XDocument's Elements holds only the root, so the loop runs once and prints the whole
        ' file as one block.
        Dim funcionarios As XDocument = XDocument.Load("..\..\Funcionarios.xml")

        ' ler e popular o textbox

        For Each elemento As XElement In funcionarios.Elements

            txtXML.Text = txtXML.Text & elemento.ToString & vbNewLine

        Next

    End Sub

    Private Sub btnLerElemento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLerElemento.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")
        Dim funcionarios = funciXML.Elements

        txtXML.Text = "Lista de Todos os Funcionários :" & vbNewLine

        For Each funci As XElement In funcionarios

            ' Every child of the root must have a Nome element. Element returns Nothing when it is
            ' missing, and reading .Value then throws.
            txtXML.Text = txtXML.Text & funci.Element("Nome").Value & vbNewLine

        Next

    End Sub

    Private Sub btnAcessarMultiplosElementos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcessarMultiplosElementos.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        Dim bancoFuncionarios = funciXML.Elements

        txtXML.Text = "Lista de todos os funcinários com nome, sexo e id :" & vbNewLine

        For Each funci As XElement In bancoFuncionarios

            ' Each record needs Nome, Sexo and FunciId, for the same reason as above.
            txtXML.Text = txtXML.Text & funci.Element("Nome").Value & " " & funci.Element("Sexo").Value & " " & funci.Element("FunciId").Value & vbNewLine


        Next

    End Sub

    Private Sub btnElementoAtributo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElementoAtributo.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        ' Elements("Funcionario") skips root children with other names. The Sexo text must equal
        ' "Feminino" exactly, so a record with surrounding spaces is left out.
        Dim FiltraFuncionariosFemininos = From funci In funciXML.Elements("Funcionario")
                                          Where funci.Element("Sexo") = "Feminino"
                                          Select funci

        txtXML.Text = "Detalhes das funcionárias:" & vbNewLine

        For Each elemento As XElement In FiltraFuncionariosFemininos
            ' No separator is added, so each element's closing tag runs straight into the next
            ' element's opening tag.
            txtXML.Text = txtXML.Text & elemento.ToString
        Next

    End Sub

    Private Sub btnAcharElemento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcharElemento.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        Dim funcisFiltrados = From funci In funciXML.Elements("Funcionario")
                              Where funci.Element("Endereco").Element("Cidade") = "Santos"
                              Select funci

        ' The heading has no line break, so the first match starts on the same line.
        txtXML.Text = "Funcionarios que residem em Santos"

        For Each elemento As XElement In funcisFiltrados
            txtXML.Text = txtXML.Text & elemento.ToString
        Next

    End Sub

    Private Sub btnOrdenarElementos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrdenarElementos.Click

        ' As in the Santos search, every Funcionario needs an Endereco. Only a missing Cep inside
        ' it is tolerated.
        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        ' Ceps sort as text, not as numbers: "01200-200" comes before "11000-000". A missing Cep
        ' becomes Nothing and sorts first, listed as an empty line.
        Dim CEPsFiltrados = From funci In funciXML.Elements("Funcionario")
                            Select funci, cep = CStr(funci.Element("Endereco").Element("Cep"))
                            Order By cep
                            Select cep

        txtXML.Text = "Lista ceps Ordenados " & vbNewLine

        For Each elemento As String In CEPsFiltrados
            txtXML.Text = txtXML.Text & elemento & vbNewLine
        Next

    End Sub

    Private Sub btnCriaSalvaXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCriaSalvaXML.Click

        ' Passing Nothing for standalone leaves that attribute out of the written declaration.
        Dim declaracao As New XDeclaration("1.0", "utf-8", Nothing)

        ' The XComment is added first, so it is written as the first child of Funcionario, before
        ' FunciId.
        Dim documento As New XDocument(declaracao,
            New XElement("Funcionarios",
                New XElement("Funcionario",
                    New XComment("Somente 3 elementos pois é demo"),
            New XElement("FunciId", "5"),
            New XElement("Nome", "Miriam"),
            New XElement("Sexo", "Feminino"))))

        Dim strWriter As New StringWriter

        Dim xWriter As XmlWriter = XmlWriter.Create(strWriter)

        documento.Save(xWriter)
        xWriter.Close()

        ' And save it

        documento.Save("C:\dados\DalrozaXML.xml")

        ' This line is reached only if Save succeeded. Save creates or overwrites the file but not
        ' the C:\dados folder, so a missing folder throws before this message is shown.
        txtXML.Text = "Arquivo salvo."

    End Sub

    Private Sub btnProcurarElemento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcurarElemento.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        Dim funcisFiltrados = From funci In funciXML.Elements("Funcionario")
                              Where funci.Element("Endereco").Element("Cep") = "01200-200"
                              Select funci

        ' Count runs the query once and the loop runs it again. For example, two records with that
        ' Cep show "2" followed by both elements.
        txtXML.Text = "Numero de endereços localizados : " & funcisFiltrados.Count & vbNewLine

        For Each elemento As XElement In funcisFiltrados
            txtXML.Text = txtXML.Text & elemento.ToString & vbNewLine
        Next

    End Sub

    Private Sub btnNovoElemento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoElemento.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        ' Add appends the new Funcionario as the root's last child. It does not check existing
        ' FunciId values, so id 5 can appear twice.
        funciXML.Add(New XElement("Funcionario",
                   New XElement("FunciId", 5),
                   New XElement("Nome", "Maria Rita"),
                   New XElement("Sexo", "Feminino")))

        txtXML.Text = "Novo elemento incluido " & vbNewLine

        txtXML.Text = txtXML.Text & funciXML.ToString

    End Sub

    Private Sub btnNovoAtributo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoAtributo.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        ' Inside the Fone constructor the string becomes the element's text and the XAttribute
        ' becomes its attribute.
        funciXML.Add(New XElement("Funcionario",
                   New XElement("FunciId", 5),
                   New XElement("Fone", "23-555-4224", New XAttribute("Tipo", "Residencial"))))

        txtXML.Text = "Novo atributo incluido " & vbNewLine

        txtXML.Text = txtXML.Text & funciXML.ToString

    End Sub

    Private Sub btnSubstituirElemento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubstituirElemento.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        ' ToList takes a snapshot, so no lazy query is still running while the tree changes.
        ' ReplaceNodes swaps all of each Pais element's content for the one text node.
        Dim paises = funciXML.Elements("Funcionario").Elements("Endereco").Elements("Pais").ToList
        For Each pais In paises

            pais.ReplaceNodes("República Federativa do Brasil")

        Next

        txtXML.Text = "Novo(s) Elemento(s) substituido(s) " & vbNewLine
        txtXML.Text = txtXML.Text & funciXML.ToString

    End Sub

    Private Sub btnRemoverAtributo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoverAtributo.Click
        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")
        ' Only Fone elements directly under a Funcionario are found. RemoveAttributes drops every
        ' attribute but keeps the number text.
        Dim fones = funciXML.Elements("Funcionario").Elements("Fone").ToList
        For Each fone In fones
            fone.RemoveAttributes()
        Next

        txtXML.Text = txtXML.Text & funciXML.ToString
    End Sub

    Private Sub btnDeletaElemento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletaElemento.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        Dim funcionarios = funciXML.Elements("Funcionario").ToList
        For Each funci In funcionarios

            ' SetElementValue with Nothing removes the first Endereco child. A record without one
            ' is left unchanged.
            funci.SetElementValue("Endereco", Nothing)

        Next

        txtXML.Text = txtXML.Text & funciXML.ToString

    End Sub

    Private Sub btnRemoverElementos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoverElementos.Click

        Dim funciXML As XElement = XElement.Load("..\..\Funcionarios.xml")

        ' Descendants matches Funcionario at any depth, in document order.
        Dim funcionarios = funciXML.Descendants("Funcionario")
        ' With five records, Reverse then Take(2) picks the fifth and fourth. With one record only
        ' that record is removed, and with none nothing is removed. Remove snapshots the sequence
        ' before detaching the nodes.
        funcionarios.Reverse.Take(2).Remove()

        txtXML.Text = txtXML.Text & funciXML.ToString

    End Sub


End Class
