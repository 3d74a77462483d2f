Imports System.IO
Imports System.Windows.Forms
Imports LINQ_To_XML_Operacoes
Imports Xunit

' Every handler reads "..\..\Funcionarios.xml" against the current folder, so the tests change it
' and must run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives one button of Form1 against the fixture below and checks the text the handler
''' leaves in txtXML.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Captured before the constructor changes the process-wide current folder, so Dispose can put
    ''' it back.
    ''' </summary>
    Private ReadOnly pastaOriginal As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A fresh random folder for each test instance, so every test reads its own copy of the XML
    ''' and Dispose can delete the whole tree at once.
    ''' </summary>
    Private ReadOnly raiz As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The handlers reach this file as "..\..\Funcionarios.xml", because the constructor makes
    ''' raiz\bin\Debug the current folder and two levels up from there is raiz.
    ''' </summary>
    Private ReadOnly arquivo As String = Path.Combine(raiz, "Funcionarios.xml")
    Private form As Form1

    ''' <summary>
    ''' The Cep values are out of order in the document (11060, 01200, 13000), so the sort test can
    ''' see the reordering. Two employees are Feminino and only Ana lives in Santos.
    ''' </summary>
    Private Shared ReadOnly Funcionarios As XElement =
        <Funcionarios>
            <Funcionario>
                <FunciId>1</FunciId><Nome>Ana</Nome><Sexo>Feminino</Sexo>
                <Fone Tipo="Celular">13-555-0001</Fone>
                <Endereco><Cidade>Santos</Cidade><Cep>11060-000</Cep><Pais>Brasil</Pais></Endereco>
            </Funcionario>
            <Funcionario>
                <FunciId>2</FunciId><Nome>Bruno</Nome><Sexo>Masculino</Sexo>
                <Fone Tipo="Residencial">11-555-0002</Fone>
                <Endereco><Cidade>São Paulo</Cidade><Cep>01200-200</Cep><Pais>Brasil</Pais></Endereco>
            </Funcionario>
            <Funcionario>
                <FunciId>3</FunciId><Nome>Carla</Nome><Sexo>Feminino</Sexo>
                <Fone Tipo="Residencial">19-555-0003</Fone>
                <Endereco><Cidade>Campinas</Cidade><Cep>13000-000</Cep><Pais>Brasil</Pais></Endereco>
            </Funcionario>
        </Funcionarios>

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each one. It creates
    ''' bin\Debug under raiz, makes it the current folder, and writes the fixture where the handlers
    ''' look for it.
    ''' </summary>
    Public Sub New()
        Dim pasta = Path.Combine(raiz, "bin", "Debug")
        Directory.CreateDirectory(pasta)
        Environment.CurrentDirectory = pasta
        Funcionarios.Save(arquivo)
    End Sub

    ''' <summary>
    ''' Only the last form made by Clicar is held here. The current folder is restored before raiz
    ''' is removed recursively, so later tests start from the original path.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        Environment.CurrentDirectory = pastaOriginal
        Directory.Delete(raiz, True)
    End Sub

    ''' <summary>
    ''' The form is shown before the click because PerformClick does nothing on a button that cannot
    ''' be selected. Each call overwrites the form field, so a test that clicks twice must dispose
    ''' the earlier form itself.
    ''' </summary>
    Private Function Clicar(botao As String) As String
        form = New Form1()
        form.Show()
        CType(form.Controls(botao), Button).PerformClick()
        Return form.Controls("txtXML").Text
    End Function

    <Fact>
    Public Sub LerXMLXElementMostraCadaFuncionario()
        Dim texto = Clicar("btnLerXML_XElement")
        ' Each employee's ToString must appear verbatim, so the handler's formatting is checked as
        ' well as the content.
        For Each funci In Funcionarios.Elements
            Assert.Contains(funci.ToString, texto)
        Next
    End Sub

    <Fact>
    Public Sub LerXMLXDocumentMostraARaiz()
        ' This is an exact match, which allows only one trailing newline after the whole root.
        Assert.Equal(Funcionarios.ToString & vbNewLine, Clicar("btnLerXMLXDocument"))
    End Sub

    <Fact>
    Public Sub LerElementoListaOsNomes()
        Assert.Equal("Lista de Todos os Funcionários :" & vbNewLine & "Ana" & vbNewLine & "Bruno" & vbNewLine & "Carla" & vbNewLine,
                     Clicar("btnLerElemento"))
    End Sub

    <Fact>
    Public Sub AcessarMultiplosElementosMostraNomeSexoEId()
        ' Checks the name, sex and id order on one line, using Bruno's values.
        Assert.Contains("Bruno Masculino 2" & vbNewLine, Clicar("btnAcessarMultiplosElementos"))
    End Sub

    <Fact>
    Public Sub ElementoAtributoMostraSoAsMulheres()
        Dim texto = Clicar("btnElementoAtributo")
        Assert.Contains("<Nome>Ana</Nome>", texto)
        Assert.Contains("<Nome>Carla</Nome>", texto)
        Assert.DoesNotContain("Bruno", texto)
    End Sub

    <Fact>
    Public Sub AcharElementoMostraQuemMoraEmSantos()
        Dim texto = Clicar("btnAcharElemento")
        Assert.Contains("<Nome>Ana</Nome>", texto)
        Assert.DoesNotContain("Bruno", texto)
        Assert.DoesNotContain("Carla", texto)
    End Sub

    <Fact>
    Public Sub OrdenarElementosListaOsCepsEmOrdem()
        ' The fixture order 11060, 01200, 13000 must come out as 01200, 11060, 13000. The header
        ' keeps its trailing space.
        Assert.Equal("Lista ceps Ordenados " & vbNewLine & "01200-200" & vbNewLine & "11060-000" & vbNewLine & "13000-000" & vbNewLine,
                     Clicar("btnOrdenarElementos"))
    End Sub

    <Fact>
    Public Sub CriaSalvaXMLGravaODocumento()
        ' The dados folder is created first, so the button has somewhere to write its file.
        Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, "C:", "dados"))
        Assert.Equal("Arquivo salvo.", Clicar("btnCriaSalvaXML"))
        Dim funci = XElement.Load(Path.Combine(Environment.CurrentDirectory, "C:", "dados", "DalrozaXML.xml")).Element("Funcionario")
        Assert.Equal("5", funci.Element("FunciId").Value)
        Assert.Equal("Miriam", funci.Element("Nome").Value)
        ' Single throws unless the saved employee holds exactly one comment node.
        Assert.Equal("Somente 3 elementos pois é demo", funci.Nodes.OfType(Of XComment).Single.Value)
    End Sub

    <Fact>
    Public Sub ProcurarElementoContaOsCepsAchados()
        Dim texto = Clicar("btnProcurarElemento")
        ' Only Bruno's address is expected to match, so the count must be exactly 1.
        Assert.StartsWith("Numero de endereços localizados : 1" & vbNewLine, texto)
        Assert.Contains("<Nome>Bruno</Nome>", texto)
        Assert.DoesNotContain("Ana", texto)
    End Sub

    <Fact>
    Public Sub NovoElementoIncluiMariaRitaSoNaMemoria()
        Dim texto = Clicar("btnNovoElemento")
        Assert.Contains("<Nome>Maria Rita</Nome>", texto)
        Assert.Contains("<Nome>Carla</Nome>", texto)
        ' The file on disk is reread to prove the new employee was added only in memory.
        Assert.DoesNotContain("Maria Rita", File.ReadAllText(arquivo))
    End Sub

    <Fact>
    Public Sub NovoAtributoIncluiFoneComTipo()
        Assert.Contains("<Fone Tipo=""Residencial"">23-555-4224</Fone>", Clicar("btnNovoAtributo"))
    End Sub

    <Fact>
    Public Sub SubstituirElementoTrocaOPais()
        Dim texto = Clicar("btnSubstituirElemento")
        ' The number of split pieces minus one is the number of occurrences. For example, three
        ' replaced Pais elements split the text into four pieces.
        Assert.Equal(3, texto.Split({"<Pais>República Federativa do Brasil</Pais>"}, StringSplitOptions.None).Length - 1)
        Assert.DoesNotContain("<Pais>Brasil</Pais>", texto)
    End Sub

    <Fact>
    Public Sub RemoverAtributoTiraOTipoDosFones()
        Dim texto = Clicar("btnRemoverAtributo")
        Assert.DoesNotContain("Tipo=", texto)
        ' The phone number must survive with only its attribute gone.
        Assert.Contains("<Fone>13-555-0001</Fone>", texto)
    End Sub

    <Fact>
    Public Sub DeletaElementoTiraOsEnderecos()
        Dim texto = Clicar("btnDeletaElemento")
        Assert.DoesNotContain("Endereco", texto)
        ' Carla's Nome still appearing shows that only the Endereco elements were removed, not the
        ' employees.
        Assert.Contains("<Nome>Carla</Nome>", texto)
    End Sub

    <Fact>
    Public Sub RemoverElementosTiraOsDoisUltimos()
        Dim texto = Clicar("btnRemoverElementos")
        Assert.Contains("<Nome>Ana</Nome>", texto)
        Assert.DoesNotContain("Bruno", texto)
        Assert.DoesNotContain("Carla", texto)
    End Sub

    ' The filters compare the child through its string conversion, so an employee without Sexo
    ' or Cidade is skipped rather than throwing; one without Cep is listed first as an empty line.
    <Fact>
    Public Sub FuncionarioSemOFilhoNaoQuebraFiltrosNemOrdem()
        ' Davi lacks both Sexo and Cidade, while Eva has no Cep.
        Dim incompleto = <Funcionarios>
                             <Funcionario><Nome>Davi</Nome><Endereco><Cep>11060-000</Cep></Endereco></Funcionario>
                             <Funcionario><Nome>Eva</Nome><Sexo>Feminino</Sexo><Endereco><Cidade>Santos</Cidade></Endereco></Funcionario>
                         </Funcionarios>
        ' This overwrites the file the constructor wrote. Other tests are unaffected because each
        ' instance has its own raiz.
        incompleto.Save(arquivo)
        Dim mulheres = Clicar("btnElementoAtributo")
        Assert.Contains("Eva", mulheres)
        Assert.DoesNotContain("Davi", mulheres)
        ' The first form is closed here, since the next Clicar replaces the field and Dispose
        ' would then close only the last form.
        form.Dispose()
        Dim santistas = Clicar("btnAcharElemento")
        Assert.Contains("Eva", santistas)
        Assert.DoesNotContain("Davi", santistas)
        form.Dispose()
        ' Exactly two entries are expected, one per employee, with Eva's empty entry ahead of
        ' Davi's Cep.
        Assert.Equal("Lista ceps Ordenados " & vbNewLine & vbNewLine & "11060-000" & vbNewLine, Clicar("btnOrdenarElementos"))
    End Sub

End Class
