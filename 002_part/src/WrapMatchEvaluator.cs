/*
 * Declares a class holding one untyped unmanaged pointer.
 */
using System.Runtime.CompilerServices;

internal class WrapMatchEvaluator
{
	/// <summary>
	/// Only this class and derived classes can read or set it.
	/// </summary>
	protected unsafe void* _param;
}
