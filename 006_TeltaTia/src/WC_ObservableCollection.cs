/*
 * A generic list that adds no members of its own and is marked serializable.
 */
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// The Serializable attribute is not inherited, so any subclass must declare it again.
    /// </summary>
    [Serializable()]
    public class WC_ObservableCollection<T> : List<T>
    {
    }
}
