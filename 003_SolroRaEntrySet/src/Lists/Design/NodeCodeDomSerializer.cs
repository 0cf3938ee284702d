#region Using Directives

using System;
using System.ComponentModel.Design.Serialization;
using System.Security;
using System.Security.Permissions;
#endregion

namespace SolroRa.EntrySet.Lists.Design
{
	/// <summary>CodeDom serializer class for Node class.</summary>
	[SecuritySafeCritical()]
	internal class NodeCodeDomSerializer : CodeDomSerializer
	{
		/// <summary>
		/// Deserializes the specified serialization manager.
		/// </summary>
		/// <param name="manager">The serialization manager.</param>
		/// <param name="codeObject">The code object.</param>
		/// <returns>Deserialized representation of the object.</returns>
		public override Object Deserialize(IDesignerSerializationManager manager, Object codeObject)
		{
			// The serializer is looked up by the base type of Node, not Node itself, so the
			// manager never returns this class again; asking for typeof(Node) would recurse. The
			// cast throws if the returned serializer is not a CodeDomSerializer.
			var baseClassSerializer = (CodeDomSerializer)(manager.GetSerializer(typeof(Node).BaseType,
				typeof(CodeDomSerializer)));
			return (baseClassSerializer.Deserialize(manager, codeObject));
		}
	
		/// <summary>
		/// Serializes the specified serialization manager.
		/// </summary>
		/// <param name="manager">The serialization manager.</param>
		/// <param name="value">The value.</param>
		/// <returns>Serialized representation of the object.</returns>
		public override Object Serialize(IDesignerSerializationManager manager, Object value)
		{
			var baseClassSerializer = (CodeDomSerializer)(manager.GetSerializer(typeof(Node).BaseType,
				typeof(CodeDomSerializer)));
			// All emitted code comes from the base type's serializer, so Node adds nothing of its
			// own to the generated output.
			return (baseClassSerializer.Serialize(manager, value));
		}
	}
}
