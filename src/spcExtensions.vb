Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO

Imports System.Xml.Linq

Imports System.Drawing.Imaging

Public Module spcExtensions

    Public UsingUnicode As Boolean = False

    ''' <summary>
    ''' The character classes include commas, so a comma also counts as a separator alongside dot,
    ''' slash and backslash. With no separator the lookahead only holds at position 0, so Root
    ''' returns an empty string.
    ''' </summary>
    Public Const Regex_Root = "^[^\.,\/,\\]*(?=[\.,\/,\\]|^)" ' Phần trước dấu . đầu tiên ở đầu câu
    Public Const Regex_Leaf = "(?<=[\.,\/,\\]|^)[^\.,\/,\\]*$"
    ''' <summary>
    ''' Greedy up to the last separator: "Source.Export.Trigger.Out" gives "Source.Export.Trigger".
    ''' A space or hyphen in the code stops the match.
    ''' </summary>
    Public Const Regex_Family = "[A-Z,a-z,0-9,_,\.,\/,\\]+(?=[\.,\/,\\])"
    ''' <summary>
    ''' Everything after the first separator: "Source.Export.Trigger.Out" gives
    ''' "Export.Trigger.Out".
    ''' </summary>
    Public Const Regex_Child = "(?<=[\.,\/,\\])[A-Z,a-z,0-9,_,\/,\\,\.]+"

#Region " Functions for work with action of Code"
    Public Function Leaf(ByVal nodeCode As String) As String
        'Source.Export.Trigger.Out
        'Out
        If String.IsNullOrEmpty(nodeCode) Then
            Return String.Empty
        End If
        Return Regex.Match(nodeCode.Trim(), Regex_Leaf).ToString()
    End Function
    Public Function Root(ByVal nodeCode As String) As String
        'Source
        If String.IsNullOrEmpty(nodeCode) Then
            Return String.Empty
        End If
        Return Regex.Match(nodeCode.Trim, Regex_Root).ToString()
    End Function
    Public Function Child(ByVal nodeCode As String) As String
        'Export.Trigger.Out
        If String.IsNullOrEmpty(nodeCode) Then
            Return String.Empty
        End If
        Return Regex.Match(nodeCode.Trim, Regex_Child).ToString
    End Function

    ''' <summary>
    ''' "Source.Export.Trigger.Out" becomes "[Trigger].[Out]". A single-segment "Out" becomes
    ''' "[Out]". Any "*" anywhere collapses the whole code to "*".
    ''' </summary>
    Public Function FormatNode(ByVal nodeCode As String) As String
        If String.IsNullOrEmpty(nodeCode) Then
            Return String.Empty
        End If
        'Export.Trigger.Out
        If nodeCode.Contains("*") Then
            Return "*"
        End If
        '[Trigger].[Out]
        Return BoxBracketWithDot(Parent(nodeCode)) & BoxBracket(Leaf(nodeCode))
    End Function
    Public Function Family(ByVal nodeCode As String) As String
        If String.IsNullOrEmpty(nodeCode) Then
            Return String.Empty
        End If
        Return Regex.Match(nodeCode.Trim(), Regex_Family).ToString().Trim

    End Function

    '''<summary>
    ''' Kiểm chứng action có con hay không
    '''</summary>
    Public Function hasFamily(ByVal action As String) As Boolean
        ' True only when the code holds a separator that follows at least one name character.
        Return Not String.IsNullOrEmpty(Family(action))
    End Function

    ''' <summary>
    ''' The segment just before the leaf: "Source.Export.Trigger.Out" gives "Trigger". It is empty
    ''' when the code has one segment.
    ''' </summary>
    Public Function Parent(ByVal nodeCode As String) As String
        If String.IsNullOrEmpty(nodeCode) Then
            Return String.Empty
        End If
        Dim familyCode As String = Regex.Match(nodeCode.Trim(), Regex_Family).ToString().Trim
        Return Regex.Match(familyCode, Regex_Leaf).ToString().Trim

    End Function

    Public Function BoxBracket(ByVal original As String) As String
        If String.IsNullOrEmpty(original) Then
            Return String.Empty
        End If
        Return "[" & original.Trim() & "]"
    End Function

    Public Function BoxBracketWithDot(ByVal original As String) As String
        If String.IsNullOrEmpty(original) Then
            Return String.Empty
        End If
        Return "[" & original.Trim() & "]."
    End Function
#End Region

    ''' <summary>
    ''' A new Regex is built on every call. An invalid pattern throws ArgumentException.
    ''' </summary>
    Public Function MatchesRegExp(ByVal the_string As String, ByVal regular_expression As String) As Boolean
        ' Create a Regex
        Dim re As New Regex(regular_expression)
        Return re.IsMatch(the_string)
    End Function

    ''' <summary>
    ''' Messages are appended outermost first, one per line, onto whatever msg already holds.
    ''' </summary>
    Public Sub Dump(ByVal ex As Exception, ByRef msg As String)
        If ex IsNot Nothing Then
            msg = msg & ex.Message & Environment.NewLine
            Dump(ex.InnerException, msg)
        End If
    End Sub

#Region "DateTime Extension"
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSunDate(ByVal _Date As Date) As String
        ' Four-digit year, then two-digit month and day with no separators, so the strings sort in
        ' date order.
        Return String.Format("{0:0000}{1:00}{2:00}", _Date.Year, _Date.Month, _Date.Day)
    End Function

    ''' <summary>
    ''' Trả về số dạng yyyyMMddHHmmss
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDateTimeNumber(ByVal _Date As Date) As Int64
        Return CLng(String.Format("{0:0000}{1:00}{2:00}{3:00}{4:00}{5:00}", _Date.Year, _Date.Month, _Date.Day, _Date.Hour, _Date.Minute, _Date.Second))
    End Function

#End Region

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToFinancialAmountWithDC(ByVal dec As Decimal) As String
        ' Positive 1234.5 gives "1,234.50D" and negative -1234.5 gives "1,234.50C", because the
        ' second section shows no minus sign. Zero gives "-", and 0.5 gives ".50D".
        Return String.Format("{0:#,###.00D;#,###.00C;-}", dec)
    End Function

    ''' <summary>
    ''' Chuyển đổi tên column của table dưới dạng pascal thành dạng DB column name
    ''' Bắt các phần tên đến hoa và thêm ký tự gạch dưới vào trước
    ''' Ví dụ: TaiKhoan -> TAI_KHOAN
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function DBColumnName(ByVal PascalString As String) As String

        Dim result = PascalString

        'Lưu ý các phần tử trong MatchCollection được đánh index dựa vào vị trí, từ 0 cho đến hết
        Dim mc As MatchCollection = System.Text.RegularExpressions.Regex.Matches(PascalString, "[A-Z]{1}")
        'Khi xóa hay chèn ký tự thì độ dài chuỗi result cũng tăng theo, và làm lệch vị trí mà regEx trả về, cần phải tính toán lại vị trí
        'vì thế duyệt mc từ sau ra trước
        For i As Integer = 1 To mc.Count
            Dim m As Match = mc(mc.Count - i)
            ' A capital at index 0 gets no underscore. Every other capital gets one, so runs of
            ' capitals split: "IDCard" becomes "I_D_CARD".
            If m.Index <> 0 Then
                result = result.Remove(m.Index, 1)
                result = result.Insert(m.Index, "_" & m.Value)
            End If
        Next

        Return result.ToUpper()

    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function PascalConv(ByVal DBColumnName As String) As String
        'Nếu là viết thường thì bỏ qua
        If System.Text.RegularExpressions.Regex.Matches(DBColumnName, "[a-z]").Count > 0 Then
            Return DBColumnName
        End If

        Dim result = DBColumnName.ToLower()

        ' Indexes come from the original string. They stay valid because lowercasing and the
        ' uppercase replacements keep the length. Underscores are only removed at the end:
        ' "TAI_KHOAN" becomes "TaiKhoan".
        Dim mc As MatchCollection = System.Text.RegularExpressions.Regex.Matches(DBColumnName, "^.{1}|_.{1}")
        For Each m As Match In mc
            result = result.Remove(m.Index, m.Length)
            result = result.Insert(m.Index, m.Value.ToUpper())
        Next
        Return result.Replace("_", String.Empty)

    End Function

    ''' <summary>
    ''' Xuất Image ra chuỗi Base64
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToBase64String(ByVal img As Image, ByVal format As ImageFormat) As String
        If img Is Nothing Then
            Return String.Empty
        End If

        Dim tmpStr As String
        Using ms As New MemoryStream
            ' The format argument decides the encoding, so the same image gives different strings
            ' for Png and Jpeg.
            img.Save(ms, format)
            tmpStr = Convert.ToBase64String(ms.ToArray)
        End Using
        Return tmpStr
    End Function

    ''' <summary>
    ''' Xuất ImageBase64Str ra hình
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToImg(ByVal ImageBase64Str As String) As Image
        ' Empty or bad Base64 and unreadable image data return Nothing instead of throwing. The
        ' stream stays open, because the image reads from it for as long as it lives.
        Try
            Dim ms As New MemoryStream(Convert.FromBase64String(ImageBase64Str))
            Return Bitmap.FromStream(ms)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Đối với TellaDex thì mọi tên bảng tương ứng với tên Class thì bỏ Info đi và viết hoa
    ''' VD: AccountInfo -> ACCOUNT
    ''' Pascal -> Database - Nếu là class
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToClassSchemaName(ByVal ClassType As System.Type) As String
        ' Type.ToString includes the namespace, and every "Info" is removed, not only a suffix:
        ' "TellaDex.AccountInfo" becomes "TELLADEX.ACCOUNT".
        Return ClassType.ToString.Replace("Info", String.Empty).ToUpper
    End Function

    ''' <summary>
    ''' Method sẽ thêm mới hoặc cập nhật giá trị cho node chid
    ''' </summary>
    ''' <param name="ParentNode">Note cha</param>
    ''' <param name="ChildNode">Node con</param>
    ''' <returns>Node cha đã được update</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function InsertUpdate(ByVal ParentNode As XElement, ByVal ChildNode As XElement) As XElement
        Dim cflag As Boolean = False

        ' Descendants searches all depths. Only the first match in document order is updated, and
        ' only its value is replaced, not ChildNode's attributes or children.
        For Each elm As XElement In ParentNode.Descendants()
            If elm.Name = ChildNode.Name Then
                elm.SetValue(ChildNode.Value)
                cflag = True
                Exit For
            End If
        Next
        If cflag = False Then
            ' ParentNode is changed in place. It is returned only so calls can be chained.
            ParentNode.Add(ChildNode)
        End If
        Return ParentNode
    End Function
End Module

Friend Enum Net
    na = 0
    dbmssocn = 1
    dbnmpntw = 2
    dbmsspxn = 3
    Dbmsvinn = 4
    dbmsgnet = 5
    dbmsrpcn = 6
End Enum
