' Prints every digest of the Hash class for the text given on the command line.
Module Program
    Sub Main(args As String())
        Dim text As String = String.Join(" ", args)
        Dim h As New Hash.Hash()
        For Each method As String In {"MD5Hash", "SHA1Hash", "SHA256Hash", "SHA384Hash", "SHA512Hash", "RIPEMD160Hash",
                                      "HMACMD5Hash", "HMACSHA1Hash", "HMACSHA256Hash", "HMACSHA384Hash", "HMACSHA512Hash", "HMACRIPEMD160Hash"}
            Console.WriteLine("{0,-18}{1}", method.Replace("Hash", ""), CallByName(h, method, CallType.Method, text, ""))
        Next
        Dim salt As Byte() = h.GenerateSalt()
        Console.WriteLine("{0,-18}{1}", "Salt", BitConverter.ToString(salt))
        Console.WriteLine("{0,-18}{1}", "SHA256 + Salt", h.SHA256Hash(text, salt))
    End Sub
End Module
