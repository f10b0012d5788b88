''' <summary>
''' Tabela das 32 mensagens da CellControl. As mensagens vão de 1 a 32, os telefones de 1 a 8 e
''' as entradas e saídas de 1 a 4; o índice 0 fica sem uso, como em m_strTelefone(8).
''' Campos públicos e construtor sem parâmetros, para que WriteXML e ReadXML a passem pelo
''' XmlSerializer. As marcas ficam em vetores de vetores, que o XmlSerializer escreve e lê.
''' </summary>
Public Class CMsg

    'Texto do SMS, frame enviado como MSGnn e máscara do ponto decimal
    Public m_strMsg(32) As String
    Public m_strMsgSerial(32) As String
    Public m_strPt(32) As String
    Public m_strOrigem(32) As String
    Public m_strDestino(32) As String

    'Linearização
    Public m_nA1(32) As Integer
    Public m_nA2(32) As Integer
    Public m_nBB(32) As Integer

    'Campos do frame Modbus
    Public m_nCjDx(32) As Integer
    Public m_nEndDx(32) As Integer
    Public m_nVariavel(32) As Integer
    Public m_nValor(32) As Integer

    Public m_nCtr(32) As Integer
    Public m_nPulso(32) As Integer

    'Permissões de cada telefone e marcas de entradas e saídas, por mensagem
    Public m_bFone(32)() As Boolean
    Public m_bInOn(32)() As Boolean
    Public m_bInOff(32)() As Boolean
    Public m_bOutOn(32)() As Boolean
    Public m_bOutOff(32)() As Boolean
    Public m_nConta(32)() As Integer

    Public Sub New()
        For i As Integer = 0 To 32
            ReDim m_bFone(i)(8)
            ReDim m_bInOn(i)(4)
            ReDim m_bInOff(i)(4)
            ReDim m_bOutOn(i)(4)
            ReDim m_bOutOff(i)(4)
            ReDim m_nConta(i)(4)
            If i > 0 Then Clear(i)
        Next
    End Sub

    '''<summary>Volta a mensagem ao estado vazio que o botão Limpar do diálogo mostra</summary>
    Public Sub Clear(ByVal i As Integer)
        m_strMsg(i) = ""
        m_strMsgSerial(i) = ""
        m_strPt(i) = "0000"
        m_strOrigem(i) = ""
        m_strDestino(i) = ""
        m_nA1(i) = 1
        m_nA2(i) = 1
        m_nBB(i) = 0
        m_nCjDx(i) = 0
        m_nEndDx(i) = 0
        m_nVariavel(i) = 0
        m_nValor(i) = 0
        m_nCtr(i) = 0
        m_nPulso(i) = 0
        Array.Clear(m_bFone(i), 0, m_bFone(i).Length)
        Array.Clear(m_bInOn(i), 0, m_bInOn(i).Length)
        Array.Clear(m_bInOff(i), 0, m_bInOff(i).Length)
        Array.Clear(m_bOutOn(i), 0, m_bOutOn(i).Length)
        Array.Clear(m_bOutOff(i), 0, m_bOutOff(i).Length)
        Array.Clear(m_nConta(i), 0, m_nConta(i).Length)
    End Sub

    '''<summary>True quando a mensagem tem texto</summary>
    Public Function isConsistent(ByVal i As Integer) As Boolean
        Return Trim(m_strMsg(i)) <> ""
    End Function

    '''<summary>Permissão do telefone p na mensagem m</summary>
    Public Property m_bCheck(ByVal m As Integer, ByVal p As Integer) As Boolean
        Get
            Return m_bFone(m)(p)
        End Get
        Set(ByVal value As Boolean)
            m_bFone(m)(p) = value
        End Set
    End Property

    Public Function getCheckAt(ByVal m As Integer, ByVal p As Integer) As Boolean
        Return m_bFone(m)(p)
    End Function

    Public Sub setCheckAt(ByVal m As Integer, ByVal p As Integer, ByVal value As Boolean)
        m_bFone(m)(p) = value
    End Sub

    Public Function getCheckAtInOn(ByVal m As Integer, ByVal n As Integer) As Boolean
        Return m_bInOn(m)(n)
    End Function

    Public Sub setCheckAtInOn(ByVal m As Integer, ByVal n As Integer, ByVal value As Boolean)
        m_bInOn(m)(n) = value
    End Sub

    Public Function getCheckAtInOff(ByVal m As Integer, ByVal n As Integer) As Boolean
        Return m_bInOff(m)(n)
    End Function

    Public Sub setCheckAtInOff(ByVal m As Integer, ByVal n As Integer, ByVal value As Boolean)
        m_bInOff(m)(n) = value
    End Sub

    Public Function getCheckAtOutOn(ByVal m As Integer, ByVal n As Integer) As Boolean
        Return m_bOutOn(m)(n)
    End Function

    Public Sub setCheckAtOutOn(ByVal m As Integer, ByVal n As Integer, ByVal value As Boolean)
        m_bOutOn(m)(n) = value
    End Sub

    Public Function getCheckAtOutOff(ByVal m As Integer, ByVal n As Integer) As Boolean
        Return m_bOutOff(m)(n)
    End Function

    Public Sub setCheckAtOutOff(ByVal m As Integer, ByVal n As Integer, ByVal value As Boolean)
        m_bOutOff(m)(n) = value
    End Sub

    '''<summary>Contador de pulsos da entrada n na mensagem m</summary>
    Public Function getConta(ByVal m As Integer, ByVal n As Integer) As Integer
        Return m_nConta(m)(n)
    End Function

    Public Sub setConta(ByVal m As Integer, ByVal n As Integer, ByVal value As Integer)
        m_nConta(m)(n) = value
    End Sub

End Class
