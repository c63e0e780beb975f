using System.Runtime.Serialization;

namespace ICMSInterfaceLib
{
    /// <summary>
    /// A implementation of Payload which levarges generics to determine the type of the Value.
    /// </summary>
    [DataContract(Name = "{0}Payload")]
    public sealed class GenericPayload<T>
    {
        [DataMember(Order = 0)]
        public ReturnCode Status { get; set; }

        [DataMember(Order = 1)]
        public string Message { get; set; }

        [DataMember(Order = 2)]
        public T Value { get; set; }
    }
}
