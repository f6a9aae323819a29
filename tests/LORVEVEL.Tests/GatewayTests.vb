''' <summary>
''' Checks that CheckBalance returns the answer of the gateway that Gateway.Start runs for account
''' shop/secret with credit 3: the right password gives 3 and a wrong one gives -100.
''' </summary>
Public Class GatewayTests

    <Fact>
    Public Sub CheckBalanceGivesTheGatewaysAnswer()
        Dim proc As Process = Gateway.Start("shop", "secret", 3)
        Try
            Assert.Equal(3D, CheckBalance("http://gateway.example:10001/api.aspx?", "shop", "secret", 0))
            Assert.Equal(-100D, CheckBalance("http://gateway.example:10001/api.aspx?", "shop", "wrong", 0))
        Finally
            proc.Kill()
            proc.WaitForExit()
        End Try
    End Sub

End Class
