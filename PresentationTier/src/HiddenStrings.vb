''' <summary>
''' The forms' hidden strings. The code keeps some of its texts (captions, messages, control names,
''' keys) out of the source behind numeric calls. They are not decoded here: each helper gives back
''' the number (or text) it is given, so the forms compile and what rests on these texts does not
''' work.
''' </summary>
Partial Public Class g
    Public Shared Function ax(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    Public Shared Function Decrypt(ByVal text As String) As String
        Return text
    End Function
End Class

Public Class mG
    Public Shared Function ax(ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Class

Public Class StringTable
    Public Shared Function Lookup(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    Public Shared Function GetText(ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Class

Public Class StringDecoder
    Public Shared Function [Get](ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Class

Public Module HiddenStrings
    Public Function ax(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    Public Function gc(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    Public Function GetString(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    Public Function strLang(ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Module

Public Class ResourcesVN
    Public Shared ReadOnly Property GetObject439198658 As String = "439198658"
    Public Shared ReadOnly Property GetObject439198682 As String = "439198682"
    Public Shared ReadOnly Property GetObject439198710 As String = "439198710"
    Public Shared ReadOnly Property GetObject439198724 As String = "439198724"
    Public Shared ReadOnly Property GetObject439219613 As String = "439219613"
    Public Shared ReadOnly Property GetObject439220458 As String = "439220458"
    Public Shared ReadOnly Property GetObject439221234 As String = "439221234"
    Public Shared ReadOnly Property GetObject439222442 As String = "439222442"
    Public Shared ReadOnly Property GetObject439223127 As String = "439223127"
    Public Shared ReadOnly Property GetObject439223150 As String = "439223150"
    Public Shared ReadOnly Property GetObject439223191 As String = "439223191"
    Public Shared ReadOnly Property GetObject439223216 As String = "439223216"
    Public Shared ReadOnly Property GetObject439223233 As String = "439223233"
    Public Shared ReadOnly Property GetObject439223264 As String = "439223264"
    Public Shared ReadOnly Property GetObject439223329 As String = "439223329"
    Public Shared ReadOnly Property GetObject439223352 As String = "439223352"
    Public Shared ReadOnly Property GetObject439223354 As String = "439223354"
    Public Shared ReadOnly Property GetObject439223393 As String = "439223393"
    Public Shared ReadOnly Property GetObject439223395 As String = "439223395"
    Public Shared ReadOnly Property GetObject439223418 As String = "439223418"
    Public Shared ReadOnly Property GetObject439223434 As String = "439223434"
    Public Shared ReadOnly Property GetObject439223511 As String = "439223511"
    Public Shared ReadOnly Property GetObject439223515 As String = "439223515"
    Public Shared ReadOnly Property GetObject439223560 As String = "439223560"
    Public Shared ReadOnly Property GetObject439223563 As String = "439223563"
    Public Shared ReadOnly Property GetObject439223605 As String = "439223605"
    Public Shared ReadOnly Property GetObject439223619 As String = "439223619"
    Public Shared ReadOnly Property GetObject439223657 As String = "439223657"
    Public Shared ReadOnly Property GetObject439223669 As String = "439223669"
    Public Shared ReadOnly Property GetObject439223692 As String = "439223692"
    Public Shared ReadOnly Property GetObject439223720 As String = "439223720"
    Public Shared ReadOnly Property GetObject439223739 As String = "439223739"
    Public Shared ReadOnly Property GetObject439223755 As String = "439223755"
    Public Shared ReadOnly Property GetObject439223770 As String = "439223770"
    Public Shared ReadOnly Property GetObject439223788 As String = "439223788"
    Public Shared ReadOnly Property GetObject439223803 As String = "439223803"
    Public Shared ReadOnly Property GetObject439223823 As String = "439223823"
    Public Shared ReadOnly Property GetObject439223826 As String = "439223826"
    Public Shared ReadOnly Property GetObject439223894 As String = "439223894"
    Public Shared ReadOnly Property GetObject439223921 As String = "439223921"
    Public Shared ReadOnly Property GetObject439223943 As String = "439223943"
    Public Shared ReadOnly Property GetObject439223961 As String = "439223961"
    Public Shared ReadOnly Property GetObject439223977 As String = "439223977"
    Public Shared ReadOnly Property GetObject439223987 As String = "439223987"
    Public Shared ReadOnly Property GetObject439224014 As String = "439224014"
    Public Shared ReadOnly Property GetObject439224073 As String = "439224073"
    Public Shared ReadOnly Property GetObject439224083 As String = "439224083"
    Public Shared ReadOnly Property GetObject439224392 As String = "439224392"
    Public Shared ReadOnly Property GetObject439224402 As String = "439224402"
    Public Shared ReadOnly Property GetObject439224430 As String = "439224430"
    Public Shared ReadOnly Property GetObject439224452 As String = "439224452"
    Public Shared ReadOnly Property GetObject439224476 As String = "439224476"
    Public Shared ReadOnly Property GetObject439224491 As String = "439224491"
    Public Shared ReadOnly Property GetObject439224609 As String = "439224609"
    Public Shared ReadOnly Property GetObject439224620 As String = "439224620"
    Public Shared ReadOnly Property GetObject439225694 As String = "439225694"
    Public Shared ReadOnly Property GetObject439225734 As String = "439225734"
    Public Shared ReadOnly Property GetObject439225761 As String = "439225761"
    Public Shared ReadOnly Property GetObject439225770 As String = "439225770"
    Public Shared ReadOnly Property GetObject439225787 As String = "439225787"
    Public Shared ReadOnly Property GetObject439225809 As String = "439225809"
    Public Shared ReadOnly Property GetObject439225833 As String = "439225833"
    Public Shared ReadOnly Property GetObject439225846 As String = "439225846"
    Public Shared ReadOnly Property GetObject439225860 As String = "439225860"
    Public Shared ReadOnly Property GetObject439225875 As String = "439225875"
    Public Shared ReadOnly Property GetObject439225896 As String = "439225896"
    Public Shared ReadOnly Property GetObject439225938 As String = "439225938"
    Public Shared ReadOnly Property GetObject439226008 As String = "439226008"
    Public Shared ReadOnly Property GetObject439226060 As String = "439226060"
    Public Shared ReadOnly Property GetObject439230004 As String = "439230004"
    Public Shared ReadOnly Property GetObject439230686 As String = "439230686"
    Public Shared ReadOnly Property GetObject439230992 As String = "439230992"
    Public Shared ReadOnly Property GetObject439232392 As String = "439232392"
    Public Shared ReadOnly Property GetObject439235726 As String = "439235726"
    Public Shared ReadOnly Property GetObject439235745 As String = "439235745"
    Public Shared ReadOnly Property GetObject439235761 As String = "439235761"
    Public Shared ReadOnly Property GetObject439236489 As String = "439236489"
    Public Shared ReadOnly Property GetObject439236799 As String = "439236799"
    Public Shared ReadOnly Property GetObject439237049 As String = "439237049"
    Public Shared ReadOnly Property GetObject439242741 As String = "439242741"
    Public Shared ReadOnly Property GetObject439242749 As String = "439242749"
    Public Shared ReadOnly Property GetObject439242896 As String = "439242896"
    Public Shared ReadOnly Property GetObject439243051 As String = "439243051"
    Public Shared ReadOnly Property GetObject439244419 As String = "439244419"
    Public Shared ReadOnly Property GetObject439245341 As String = "439245341"
    Public Shared ReadOnly Property GetObject439247706 As String = "439247706"
    Public Shared ReadOnly Property GetObject439247935 As String = "439247935"
    Public Shared ReadOnly Property GetObject439247938 As String = "439247938"
    Public Shared ReadOnly Property GetObject439249864 As String = "439249864"
End Class
