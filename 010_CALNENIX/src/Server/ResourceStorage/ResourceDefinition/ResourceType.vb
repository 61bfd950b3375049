' Two resource delivery kinds: always delivered (0) or on demand (1).
Namespace Server.ResourceStorage.ResourceDefinition
    Public Enum ResourceType
        AlwaysDelivered = 0
        DeliveredOnDemand = 1
    End Enum

End Namespace
