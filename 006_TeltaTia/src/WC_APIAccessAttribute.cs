/*
 * Declares an attribute, allowed on any target, that carries one JavaScript API access level,
 * fixed by its constructor and read through a getter-only property.
 */
using System;
namespace TeltaTia
{
	[AttributeUsage(AttributeTargets.All)]
	public class WC_APIAccessAttribute : Attribute
	{
		/// <summary>
		/// States the Java Script API Access Types
		/// </summary>
		public enum AccessTypeEnum {
			FullAccess,
			InternalAccess,
			NoAccess
		}
		private AccessTypeEnum mobj_AccessType = AccessTypeEnum.FullAccess;
		public AccessTypeEnum AccessType {
			get { return mobj_AccessType; }
		}
		public WC_APIAccessAttribute(AccessTypeEnum AccessType)
		{
			mobj_AccessType = AccessType;
		}
	}
}
