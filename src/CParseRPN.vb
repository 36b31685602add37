''' <summary>
''' Evaluates space-separated postfix expressions on an integer stack and uses them to turn an
''' identifier string into a five-digit key. DoKey fills a fixed template with each character's
''' position and code and the running key, evaluates it with ParseRPN, and carries each result into
''' the next character's expression as the key.
''' </summary>
Public Class CParseRPN

   Public Function ParseRPN(ByVal Equation As String) As Integer
      Dim IntResult As Integer
      Dim TempInt1 As Integer
      Dim s As Stack = New Stack
      Dim a, i As Integer
      Dim myRPN As String
      Dim delim(0) As Char
      delim(0) = CChar(" ")
      myRPN = Equation
      Dim rpn As String() = myRPN.Split(delim)

      ' Numbers stay on the stack as text and are converted with CInt when popped; each operator
      ' pops its right operand first, and "~" uses only that one value.
      For i = 0 To rpn.GetUpperBound(0)
         ' Process the next token. 
         If IsNumeric(rpn(i)) Then
            ' A number. Push it. 
            s.Push(rpn(i))
         Else
            ' Get the two values. Pop the top two numbers, 
            ' convert to integer, calculate, and push the result.
            a = CInt(s.Pop())

            Select Case rpn(i)
               Case "+"
                  s.Push(CInt(s.Pop()) + a)
               Case "-"
                  s.Push(CInt(s.Pop()) - a)
               Case "*"
                  s.Push(CInt(s.Pop()) * a)
               Case "/"

                  ' Dividing Integers with "/" gives a Double, so the final CInt rounds rather
                  ' than truncates.
                  s.Push(CInt(s.Pop()) / a)
               Case "%"
                  s.Push(CInt(s.Pop()) Mod a)
               Case "=="
                  TempInt1 = CInt(s.Pop())
                  If TempInt1 = a Then
                     s.Push(1)
                  Else
                     s.Push(0)
                  End If
               Case ">>"
                  TempInt1 = CInt(s.Pop())
                  s.Push(TempInt1 >> a)
               Case "<<"
                  TempInt1 = CInt(s.Pop())
                  s.Push(TempInt1 << a)
               Case "&"
                  TempInt1 = CInt(s.Pop())
                  ' "&" joins both operands as decimal text, so 12 and 3 push "123".
                  s.Push(CStr(TempInt1) + CStr(a))
               Case "|"
                  TempInt1 = CInt(s.Pop())
                  s.Push(TempInt1 Or a)
               Case "~"
                  s.Push(Not CInt(a))
            End Select

         End If
      Next i

      ' Only the top of the stack is returned; anything left below it is ignored.
      IntResult = CInt(s.Pop())
      Return IntResult

   End Function 'ParseRPN

   Public Function DoKey(ByVal cdui As String) As String
      Dim pos As Integer
      Dim a() As Char
      Dim len As Integer
      Dim rslt As String
      Dim x As Integer
      Dim RPNString, key As String

      ' After substitution this computes (i==0)*157 + key + 3c + c + 17; for the single character
      ' "A" (code 65) that is 157 + 0 + 195 + 65 + 17 = 434, returned as "00434".
      RPNString = "i 0 == 157 * key + c 3 * + c + 17 +"
      cdui = cdui.Trim()
      key = "0"
      len = cdui.Length
      ' Longer identifiers keep only their first and last five characters, so at most ten codes
      ' feed the key.
      If len > 10 Then
         rslt = cdui.Substring(0, 5) & cdui.Substring(len - 5, 5)
         cdui = rslt
         len = cdui.Length
      End If
      a = cdui.ToCharArray
      For x = 0 To len - 1
         rslt = RPNString.Replace("i", x.ToString)
         rslt = rslt.Replace("c", Asc(a(x)).ToString)
         rslt = rslt.Replace("key", key)
         pos = ParseRPN(rslt)
         key = pos.ToString
      Next
      ' An empty identifier skips the loop, leaving pos at 0 and giving "00000".
      key = pos.ToString
      If key.Length < 5 Then
         key = key.PadLeft(5, "0"c)
      End If
      Return key
   End Function

End Class 'CParseRPN
