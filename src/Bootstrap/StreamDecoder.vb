Imports System.IO
Imports System.Security.Cryptography

Namespace Bootstrap


''' <summary>
''' Reads a stream whose first byte flags how the rest of it is encoded and returns the decoded bytes.
''' </summary>
Friend Class StreamDecoder

    '''<summary>
    ''' Decrypts and decompresses the content of a stream as its flag byte requires.
    ''' </summary>
    ''' <param name="source">The stream to decode, positioned at its flag byte.</param>
    ''' <returns>The decoded content.</returns>
    Friend Shared Function Decode(ByVal source As Stream) As Byte()

        ' ms3 and ms4 are shared across calls and rewritten on each one, so the whole decode holds
        ' the lock; the array returned is a copy made inside it.
        SyncLock SyncRoot
            Dim buf As Stream = source
          Dim outStr As MemoryStream = Nothing
          Dim bits As Byte
          ' Bit 2 of the flag byte selects DES decryption and bit 8 selects Deflate decompression.
          ' Both may be set, and decryption runs first so its output feeds the inflater. With
          ' neither bit set, the rest of the stream is returned as it is. At end of stream
          ' ReadByte gives -1, which CByte rejects with an overflow.
          bits = CByte(source.ReadByte())

          If (bits And 2) <> 0 Then
              Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
              Dim IV(7) As Byte

              ' After the flag come an 8-byte IV and then an 8-byte key, and the ciphertext starts
              ' right after them.
              source.Read(IV, 0, 8)
              des.IV = IV

              Dim hash(7) As Byte
              source.Read(hash, 0, 8)

              Dim AllZeros As Boolean = True
              For Each c As Byte In hash
                  If c <> 0 Then
                      AllZeros = False
                      Exit For
                  End If
              Next

              ' When the stored key bytes are all zero, the key is built by GetKey from the
              ' executing assembly's public key token instead.
              If AllZeros Then
                  hash = GetKey(System.Reflection.Assembly.GetExecutingAssembly())
              End If

              des.Key = hash

              ' Created once and then reused; while MemoryOptimization is at its Int32.MaxValue
              ' setting, the first capacity is the source length.
              If ms3 Is Nothing Then
                  If MemoryOptimization = Int32.MaxValue Then
                      ms3 = New IO.MemoryStream(CInt(source.Length))
                  Else
                      ms3 = New IO.MemoryStream(MemoryOptimization)
                  End If

              End If

              ms3.Position = 0

              Dim trans As ICryptoTransform = des.CreateDecryptor
              Dim inBlockSize As Integer = trans.InputBlockSize
              Dim outBlockSize As Integer = trans.OutputBlockSize
              Dim outBlock(trans.OutputBlockSize - 1) As Byte
              Dim inBlock(trans.InputBlockSize - 1) As Byte
              Dim iOff As Integer
              Dim oLen As Integer
              Dim oData() As Byte
              Dim sPos As Integer


              sPos = CInt(source.Position)
              ' Only blocks with more data after them go through TransformBlock, so the last block
              ' reaches TransformFinalBlock, which removes the padding. With 17 header bytes and a
              ' 41-byte stream, blocks at 17 and 25 go through TransformBlock and the 8 bytes from
              ' 33 go through TransformFinalBlock.
              Do While sPos + inBlockSize < source.Length
                  iOff = source.Read(inBlock, 0, inBlockSize)
                  oLen = trans.TransformBlock(inBlock, 0, inBlockSize, outBlock, 0)
                  ms3.Write(outBlock, 0, oLen)
                  sPos = sPos + inBlockSize
              Loop

              iOff = source.Read(inBlock, 0, CInt(source.Length - sPos))
              oData = trans.TransformFinalBlock(inBlock, 0, CInt(source.Length - sPos))
              ms3.Write(oData, 0, oData.Length)

              ' The rewound decrypted buffer becomes the input of the inflate step, and it is the
              ' result if no inflation follows.
              buf = ms3
              buf.Position = 0
              outStr = ms3
          End If

          If (bits And 8) <> 0 Then
              Try

                  ' While InflateOptimization is at its Int32.MinValue setting, the first buffer
                  ' gets twice the input length as capacity; later calls reuse it.
                  If ms4 Is Nothing Then
                      If InflateOptimization = Int32.MinValue Then
                          ms4 = New IO.MemoryStream(CInt(buf.Length) * 2)
                      Else
                          ms4 = New IO.MemoryStream(InflateOptimization)
                      End If
                  End If
                  ms4.Position = 0

                  Dim compStr As IO.Compression.DeflateStream = New IO.Compression.DeflateStream(buf, System.IO.Compression.CompressionMode.Decompress)

                  Dim compChunk As Integer
                  compChunk = 1000
                  Dim compBuffer(compChunk - 1) As Byte
                  Dim cLen As Integer

                  ' Reads up to 1000 bytes at a time and stops at the first read that returns
                  ' fewer.
                  Do
                      cLen = compStr.Read(compBuffer, 0, compChunk)
                      If cLen > 0 Then
                          ms4.Write(compBuffer, 0, cLen)
                      End If
                  Loop While cLen >= compChunk

                  ' outStr switches to ms4 only after the read loop finishes; an exception is
                  ' swallowed and leaves outStr unchanged.
                  outStr = ms4
              Catch
              End Try


          End If

          If outStr IsNot Nothing Then
              Return outStr.ToArray
          End If

          ' Without an output buffer, the remaining bytes are read straight from the source: with
          ' length 100 and position 1 the array holds 99 bytes.
          Dim returnBytes(CInt(source.Length - source.Position - 1)) As Byte
          Dim torb As Integer
          torb = source.Read(returnBytes, 0, returnBytes.Length)
          Return returnBytes

      End SyncLock
  End Function

  Private Shared Function GetTitle(ByVal t As Reflection.Assembly) As String
      Dim r As String = t.FullName
      Dim iPos As Integer
      iPos = r.IndexOf(","c)
      If iPos >= 0 Then
          r = r.Substring(0, iPos)
      End If
      Return r
  End Function
  Private Shared MemoryOptimization As Integer = Int32.MaxValue 'IO.MemoryStream has a 2GB maximum
  Private Shared InflateOptimization As Integer = Int32.MinValue
  Private Shared ms3 As IO.MemoryStream = Nothing 'IO.MemoryStream has a 2GB maximum
  Private Shared ms4 As IO.MemoryStream = Nothing 'IO.MemoryStream has a 2GB maximum
  Private Shared SyncRoot As New Object


  ''' <summary>
  ''' Takes the 16 hex digits after PublicKeyToken= in the assembly's full name and returns them as
  ''' 8 bytes; a null token, a missing field or any exception gives Nothing.
  ''' </summary>
  Private Shared Function GetKey(ByVal t As Reflection.Assembly) As Byte()
      Try
          Dim name As String = t.FullName
          Dim iPos As Integer
          Dim r As String
          Dim a As Long
          Dim rd() As Byte

          iPos = name.IndexOf("PublicKeyToken=")
          If iPos < 0 Then
              iPos = name.IndexOf("publickeytoken=")
          End If
          If iPos < 0 Then
              Return Nothing
          End If
          iPos += 15
          ' A token written as null starts with n, so it yields no key.
          If name.Chars(iPos) = "n"c OrElse name.Chars(iPos) = "N"c Then
              Return Nothing
          End If
          r = name.Substring(iPos, 16)
          a = Long.Parse(r, Globalization.NumberStyles.HexNumber)
          rd = BitConverter.GetBytes(a)
          ' BitConverter gives the bytes in machine order; on a little-endian machine reversing
          ' them restores the order of the hex text, so 0102030405060708 becomes bytes 1 through
          ' 8.
          Array.Reverse(rd)

          Return rd
      Catch
      End Try
      Return Nothing
  End Function

End Class
End Namespace
