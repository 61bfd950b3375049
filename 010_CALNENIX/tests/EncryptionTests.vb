' Exercises the encryption classes against key files created in a fresh temporary working
' directory for each test. SetUp and TearDown switch that directory and clear SimpleEncryption's
' cached shared keys, so no test sees keys read by another. Setup classes are checked by saving
' and then reading back with a new instance. The configured-method tests switch EncryptionMethod
' by adding config folders.
Imports System.Reflection
Imports CALNENIX.Encryption
Imports CALNENIX.Enumerations.Cryptography

<TestFixture()> Public Class EncryptionTests

    Private _Folder As String
    Private _OldDirectory As String

    <SetUp()> Public Sub EnterTempFolder()
        _Folder = Path.Combine(Path.GetTempPath(), "calnenix-keys-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(_Folder)
        _OldDirectory = Environment.CurrentDirectory
        Environment.CurrentDirectory = _Folder
        ' Clearing both before and after each test matters because the keys live in shared fields
        ' that outlive any instance.
        ForgetSimpleKeys()
    End Sub

    <TearDown()> Public Sub LeaveTempFolder()
        Environment.CurrentDirectory = _OldDirectory
        Directory.Delete(_Folder, True)
        ForgetSimpleKeys()
    End Sub

    ''' <summary>SimpleEncryption keeps the keys it read in shared fields; each test reads its own file.</summary>
    Private Shared Sub ForgetSimpleKeys()
        ' Sets the private shared _INITVECTOR to empty by reflection; the tests rely on the next
        ' instance reading its keys again after this reset. A renamed field would make GetField
        ' return Nothing and fail here.
        GetType(SimpleEncryption).GetField("_INITVECTOR", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, String.Empty)
    End Sub

    <Test()> Public Sub SimpleEncryptionRoundTripsWithTheKeysFile()
        ' With no keys file in the fresh folder, encryption still succeeds. Its result is the
        ' baseline that the file's keys must change.
        Dim withPlaceholders As String = New SimpleEncryption().Encrypt("4111111111111111")
        ForgetSimpleKeys()
        ' BinaryWriter writes length-prefixed strings, so the keys file holds three such strings
        ' in this order.
        Using writer As New BinaryWriter(File.Create("EncryptionKeys.Dat"))
            writer.Write("0123456789abcdef")
            writer.Write("pepper-and-salt")
            writer.Write("a long pass phrase")
        End Using
        Dim enc As New SimpleEncryption()
        Dim cipher As String = enc.Encrypt("4111111111111111")
        Assert.AreNotEqual(withPlaceholders, cipher)
        Assert.AreEqual("4111111111111111", enc.Decrypt(cipher))
        ' The algorithm passed to Encrypt must be passed again to Decrypt.
        Assert.AreEqual("track data", enc.Decrypt(enc.Encrypt("track data", EncyryptionAlgorithms.TripleDES), EncyryptionAlgorithms.TripleDES))
    End Sub

    <Test()> Public Sub CommonEncryptionEncryptsBooleansAndIntegersAsText()
        TestConfig.AddConfigFolder("<Section Name='Settings'><Item Name='EncryptionLibrary' EncryptionMethod='Simple'/></Section>")
        ' Booleans and integers are encrypted as text, so decryption returns "True" and "42", not
        ' the typed values.
        Assert.AreEqual("True", CALNENIX.Common.Encryption.Decrypt(CALNENIX.Common.Encryption.Encrypt(True)))
        Assert.AreEqual("42", CALNENIX.Common.Encryption.Decrypt(CALNENIX.Common.Encryption.Encrypt(42)))
    End Sub

    <Test()> Public Sub ComplexEncryptionKeysAreSavedAndRoundTrip()
        Dim setup As New ComplexEncryption()
        setup.Encoding = CALNENIX.Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII
        setup.KeySize = CALNENIX.Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_256
        setup.InitialVector = "fedcba9876543210"
        setup.SaltValue = "salt of the earth"
        setup.PasswordPhrase = "complex pass phrase"
        setup.PasswordIterations = 3
        ' Validate must pass before Save. The saved file is then checked not to contain the pass
        ' phrase as plain text.
        Assert.IsTrue(setup.Validate())
        setup.Save()
        Assert.IsFalse(File.ReadAllText("Keys.Calnenix.Server").Contains("complex pass phrase"))

        ' A new instance built for the server configuration file reads back the saved settings,
        ' including the initial vector.
        Dim enc As New ComplexEncryption(CALNENIX.Enumerations.Encryption.CalnenixEncryptionFiles.ServerConfiguration)
        Assert.IsTrue(enc.EncryptionInstalled)
        Assert.AreEqual("fedcba9876543210", enc.InitialVector)
        Dim cipher As String = enc.Encrypt("member secret")
        Assert.AreNotEqual("member secret", cipher)
        Assert.AreEqual("member secret", enc.Decrypt(cipher))
    End Sub

    <Test()> Public Sub ComplexEncryptionRoundTripsInEachEncoding()
        Dim enc As New ComplexEncryption()
        enc.KeySize = CALNENIX.Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_192
        enc.InitialVector = "fedcba9876543210"
        enc.SaltValue = "salt of the earth"
        enc.PasswordPhrase = "complex pass phrase"
        enc.PasswordIterations = 2
        ' Every value of the encoding enumeration is tried with the same keys, and the encoding
        ' name labels any failure.
        For Each encoding As CALNENIX.Enumerations.Encryption.EncryptionEncoding In [Enum].GetValues(GetType(CALNENIX.Enumerations.Encryption.EncryptionEncoding))
            enc.Encoding = encoding
            Assert.IsTrue(enc.Validate())
            Assert.AreEqual("4111111111111111+1", enc.Decrypt(enc.Encrypt("4111111111111111+1")), encoding.ToString())
        Next
    End Sub

    <Test()> Public Sub EncryptionReflectionUsesTheConfiguredMethod()
        TestConfig.AddConfigFolder("<Section Name='Settings'><Item Name='EncryptionLibrary' EncryptionMethod='Complex'/></Section>")
        Using reflected As New EncryptionReflection()
            ' With the Complex method the wrapper reports SHA1 and can save. With Simple, reading
            ' Algorithm throws NotSupportedException while encrypt and decrypt still round-trip.
            ' An unknown method name makes the constructor throw ArgumentException.
            Assert.AreEqual(CALNENIX.Enumerations.Encryption.EncyryptionAlgorithms.SHA1, reflected.Algorithm)
            Assert.IsTrue(reflected.Save())
        End Using
        TestConfig.AddConfigFolder("<Section Name='Settings'><Item Name='EncryptionLibrary' EncryptionMethod='Simple'/></Section>")
        Using reflected As New EncryptionReflection()
            Assert.Throws(Of NotSupportedException)(Function() reflected.Algorithm)
            Assert.AreEqual("x", reflected.Decrypt(reflected.Encrypt("x")))
        End Using
        TestConfig.AddConfigFolder("<Section Name='Settings'><Item Name='EncryptionLibrary' EncryptionMethod='Vendor'/></Section>")
        Assert.Throws(Of ArgumentException)(Function() New EncryptionReflection())
    End Sub

    <Test()> Public Sub SimpleEncryptionSetupDialogSavesWhatIsTyped()
        ' The dialog and SimpleEncryptionSetup use Encryption.dat in the application base
        ' directory, not the temporary folder, so the file is deleted in Finally.
        Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Encryption.dat")
        Try
            Using dialog As New SimpleEncryptionSetupDialog()
                dialog.Controls.Find("txtEncryptionKey", True)(0).Text = "typed key"
                dialog.Controls.Find("txtSaltValue", True)(0).Text = "typed salt"
                ' The private click handler is invoked by reflection with the dialog as sender,
                ' which saves the text typed into the two boxes.
                GetType(SimpleEncryptionSetupDialog).GetMethod("SaveButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, New Object() {dialog, EventArgs.Empty})
            End Using
            Dim saved As New SimpleEncryptionSetup()
            Assert.AreEqual("typed key", saved.EncryptionKey)
            Assert.AreEqual("typed salt", saved.Salt)
        Finally
            System.IO.File.Delete(file)
        End Try
    End Sub

    <Test()> Public Sub SimpleEncryptionSetupSavesAndLoads()
        Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Encryption.dat")
        Try
            Dim setup As New SimpleEncryptionSetup()
            ' Without a saved file, the key reads as its default text.
            Assert.AreEqual("<encryption-key>", setup.EncryptionKey)
            setup.EncryptionKey = "saved key"
            setup.Salt = "saved salt"
            setup.Save()
            Dim again As New SimpleEncryptionSetup()
            Assert.AreEqual("saved key", again.EncryptionKey)
            Assert.AreEqual("saved salt", again.Salt)
            ' An initial vector longer than sixteen characters is refused with ArgumentException.
            Assert.Throws(Of ArgumentException)(Sub() again.InitialVector = "more than sixteen characters")
        Finally
            System.IO.File.Delete(file)
        End Try
    End Sub

End Class
