Imports System
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub SignDocument(ByRef xmlDoc As XmlDocument)
        ' Create a CspParameters object to specify a key container.
        Dim cspParams As New CspParameters()
        cspParams.KeyContainerName = StringDecoder.DecodeString("XML_DISPLAY_CLASS")
        ' Create a new RSA key and save it in the container.  For more information on how to set the key container, see http://go.microsoft.com/fwlink/?LinkID=12809.
        Dim rsaKey As New RSACryptoServiceProvider(cspParams)
        ' Create a SignedXml object.
        Dim signedDoc As SignedXml = New SignedXml(xmlDoc)
        ' Add the key to the SignedXml document.
        signedDoc.SigningKey = rsaKey
        ' Create a reference to be signed.
        Dim reference As New Reference(StringDecoder.DecodeString("XML_DISPLAY_CLASS"))
        ' Add an enveloped transformation to the reference.
        Dim envelopedTransform As New XmlDsigEnvelopedSignatureTransform()
        reference.AddTransform(envelopedTransform)
        ' Add the reference to the SignedXml object.
        signedDoc.AddReference(reference)
        ' Compute the signature.
        signedDoc.ComputeSignature()
        ' Get the XML representation of the signature and save
        ' it to an XmlElement object.
        Dim signatureElement As XmlElement = signedDoc.GetXml()
        ' Append the element to the XML document.
        xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(signatureElement, True))
    End Sub

    Private Sub TryRunFirstAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualDeLaAplicaciónToolStripMenuItem.Click
        Try
            SystemHelper.OpenAppFile(StringDecoder.DecodeString("XML_DISPLAY_CLASS"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TryRunSecondAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualDeImportaciónDesdeEXCELToolStripMenuItem.Click
        Try
            SystemHelper.OpenAppFile(StringDecoder.DecodeString("XML_DISPLAY_CLASS"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TryRunThirdAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResoluciónModelos02Y03ToolStripMenuItem.Click
        Try
            SystemHelper.OpenAppFile(StringDecoder.DecodeString("XML_DISPLAY_CLASS"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunFourthAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles webToolStripMenuItem2.Click
        SystemHelper.OpenPath(StringDecoder.DecodeString("WSDL"))
    End Sub

    Private Sub RunFifthAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sedeToolStripMenuItem3.Click
        SystemHelper.OpenPath(StringDecoder.DecodeString("WSDL"))
    End Sub

    Private Sub RunSixthAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresentacionToolStripMenuItem2.Click
        SystemHelper.OpenPath(StringDecoder.DecodeString("WSDL"))
    End Sub


    Private Sub RunSeventhAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResolucionToolStripMenuItem.Click
        SystemHelper.OpenAppFile(StringDecoder.DecodeString("XML_DISPLAY_CLASS"))
    End Sub

    Private Sub RunEighthAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaToolStripMenuItem.Click
        SystemHelper.OpenAppFile(StringDecoder.DecodeString("XML_DISPLAY_CLASS"))
    End Sub

    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Me.CreateDeclaration(Nothing, Nothing)
    End Sub
End Class
