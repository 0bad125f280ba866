' Builds BigInteger values from byte, Long, Double and Single sources, then calls the static
' arithmetic and logarithm methods on them.
Imports System.Numerics
Module BigIntegerDemo
    Sub BigIntegerDemoSub()
        Dim bi1 As New BigInteger()
        bi1 = CByte(0)
        bi1 = Long.MaxValue
        ' The fractional part is dropped, so the value is 123456.
        Dim bi2 As New BigInteger(123456.789)
        Dim bi3 As New BigInteger()
        Dim f As Single = 1234.56F
        ' The Single converts with truncation, so bi3 holds 1234.
        bi3 = f

        Dim sum As BigInteger = BigInteger.Add(bi1, bi2)
        Dim difference As BigInteger = BigInteger.Subtract(bi1, bi2)
        Dim quotient As BigInteger = BigInteger.Divide(bi1, bi3)
        Dim product As BigInteger = BigInteger.Multiply(bi2, bi3)
        Dim power As BigInteger = BigInteger.Pow(bi2, 2)
        Dim logBase10 As Double = BigInteger.Log10(bi3)
        Dim logBase2 As Double = BigInteger.Log(bi1, 2)
    End Sub
End Module
