''' <summary>
''' Builds the MSG record: partner ILN, Valmebex ILN, preparation date and time, control reference,
''' then the fixed message type.
''' </summary>
Public Class Valmebex01_MSG
    Inherits Valmebex_Base

    ''' <summary>
    ''' Record tag written first, so every MSG line starts with "MSG,".
    ''' </summary>
    Private Const Cmd_Code As String = "MSG"

    Private FTradingPartnerILN As String
    Private FValmebexILN As String
    Private FMsgPreparationDate As String
    Private FMsgPreparationTime As String
    Private FControlReference As String

    ''' <summary>
    ''' Has no property, so every MSG line ends with this value.
    ''' </summary>
    Private Const MessageType As String = "SALESO" 'Constant Value

    ''' <summary>
    ''' With the fields set to A, B, D, T and R in order, this returns "MSG,A,B,D,T,R,SALESO": seven
    ''' comma-split parts, with unset fields leaving empty parts.
    ''' </summary>
    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            ' Fields are read directly rather than through the properties, so logic added to a
            ' getter would not reach the output.
            tmpResult.Append(FTradingPartnerILN)
            tmpResult.Append(Seperator)
            tmpResult.Append(FValmebexILN)
            tmpResult.Append(Seperator)
            tmpResult.Append(FMsgPreparationDate)
            tmpResult.Append(Seperator)
            tmpResult.Append(FMsgPreparationTime)
            tmpResult.Append(Seperator)
            ' A comma inside any value is written as is and shifts every later part by one
            ' position.
            tmpResult.Append(FControlReference)
            tmpResult.Append(Seperator)
            tmpResult.Append(MessageType)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property TradingPartnerILN As String
        Get
            Return FTradingPartnerILN
        End Get
        Set(value As String)
            FTradingPartnerILN = value
        End Set
    End Property

    Public Property ValmebexILN As String
        Get
            Return FValmebexILN
        End Get
        Set(value As String)
            FValmebexILN = value
        End Set
    End Property

    ''' <summary>
    ''' Taken as given; no date format is applied here, so the caller decides the text.
    ''' </summary>
    Public Property MsgPreparationDate As String
        Get
            Return FMsgPreparationDate
        End Get
        Set(value As String)
            FMsgPreparationDate = value
        End Set
    End Property

    Public Property MsgPreparationTime As String
        Get
            Return FMsgPreparationTime
        End Get
        Set(value As String)
            FMsgPreparationTime = value
        End Set
    End Property

    Public Property ControlReference As String
        Get
            Return FControlReference
        End Get
        Set(value As String)
            FControlReference = value
        End Set
    End Property


End Class
