Namespace Cache
''' <summary>
''' Reads the value of a key that is not in the cache.
''' </summary>
Public Delegate Function CacheBackingStoreRead(ByVal objKey As Object) As Object
End Namespace
