Imports System.Collections

Namespace Transport

  ''' <summary>
  '''   Defines the possible types of message formatters which can be used to serialize messages.
  ''' </summary>
  Public Enum MESSAGE_FORMATTER
    ''' <summary>
    ''' Values follow declaration order, SOAP 0 and BINARY 1, so reordering changes the stored
    ''' numbers.
    ''' </summary>
    SOAP
    ''' <summary>
    ''' Chosen through the three-argument Setup overload to decide how messages are serialized.
    ''' </summary>
    BINARY
  End Enum

  ''' <summary>
  '''   Defines the main interface of any remoting channel.
  ''' </summary>
  Public Interface IMilerelChannel

    ''' <summary>
    '''   Performs the setup of remoting channel.
    ''' </summary>
    ''' <param name="configuredChannelProperties">The configured channel properties.</param>
    ''' <param name="port">The port.</param>
    Sub Setup(ConfiguredChannelProperties As IDictionary, Port As Integer)


    ''' <summary>
    ''' Sets up the specified configured channel properties.
    ''' </summary>
    ''' <param name="configuredChannelProperties">The configured channel properties.</param>
    ''' <param name="port">The port.</param>
    ''' <param name="formatter">The message formatter (SOAP or binary).</param>
    Sub Setup(ConfiguredChannelProperties As IDictionary, Port As Integer, Formatter As MESSAGE_FORMATTER)
  End Interface

End Namespace
