/*
 * Helpers for LINQ to XML expressions. The get and set helpers read or write the value or an
 * attribute of only the first element in a sequence, and the getters return null when the sequence
 * is empty. CreateNamespaceAttribute builds xmlns attributes tagged with their XNamespace as an
 * annotation. RemoveNamespaceAttributes later uses that tag to find such declarations on elements.
 * It drops declarations whose prefix and namespace are already in scope or already collected, and
 * moves the others into a caller-supplied list. The object overload dispatches to the element or
 * sequence overload, and sequences are processed lazily through a closure class that holds the
 * scope arrays and the shared list.
 */
#pragma warning disable 1591

namespace ResultDEMO.My
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Xml.Linq;

    using Microsoft.VisualBasic;

    using global::Microsoft.VisualBasic.CompilerServices;

    [EditorBrowsable(EditorBrowsableState.Never)]
    [DebuggerNonUserCode]
    internal sealed partial class InternalXmlHelper
    {
        [EditorBrowsable(EditorBrowsableState.Never)]
        private InternalXmlHelper()
        {
        }

        /// <summary>
        /// Returns the Value of the first element and ignores the rest. An empty sequence gives
        /// null rather than an exception.
        /// </summary>
        public static string get_Value(IEnumerable<XElement> source)
        {
            foreach (XElement xElement in source)
            {
                return xElement.Value;
            }

            return null;
        }

        /// <summary>
        /// Writes only to the first element, because the break stops the loop after it. An empty
        /// sequence changes nothing.
        /// </summary>
        public static void set_Value(IEnumerable<XElement> source, string value)
        {
            foreach (XElement xElement in source)
            {
                xElement.Value = value;
                break;
            }
        }

        /// <summary>
        /// The explicit string conversion gives null when the first element lacks the attribute. An
        /// empty sequence also gives null.
        /// </summary>
        public static string get_AttributeValue(IEnumerable<XElement> source, XName name)
        {
            foreach (XElement xElement in source)
            {
                return (string)xElement.Attribute(name);
            }

            return null;
        }

        /// <summary>
        /// SetAttributeValue adds or replaces the attribute, or removes it when value is null, on
        /// the first element only.
        /// </summary>
        public static void set_AttributeValue(IEnumerable<XElement> source, XName name, string value)
        {
            foreach (XElement xElement in source)
            {
                xElement.SetAttributeValue(name, value);
                break;
            }
        }

        public static string get_AttributeValue(XElement source, XName name)
        {
            return (string)source.Attribute(name);
        }

        public static void set_AttributeValue(XElement source, XName name, string value)
        {
            source.SetAttributeValue(name, value);
        }

        /// <summary>
        /// Null in gives null out, because the XAttribute constructor rejects a null value. The
        /// caller gets no attribute instead of an exception.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        public static XAttribute CreateAttribute(XName name, object value)
        {
            if (value == null)
            {
                return null;
            }

            return new XAttribute(name, RuntimeHelpers.GetObjectValue(value));
        }

        /// <summary>
        /// The XNamespace annotation marks this attribute for RemoveNamespaceAttributes. Namespace
        /// declarations without that annotation are never touched there.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        public static XAttribute CreateNamespaceAttribute(XName name, XNamespace ns)
        {
            XAttribute attribute = new XAttribute(name, ns.NamespaceName);
            attribute.AddAnnotation(ns);
            return attribute;
        }

        /// <summary>
        /// Null, and any value that is neither an element nor a sequence, is returned unchanged.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        public static object RemoveNamespaceAttributes(string[] inScopePrefixes, XNamespace[] inScopeNs, List<XAttribute> attributes, object obj)
        {
            if (obj != null)
            {
                if (obj is XElement)
                {
                    return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, (XElement)obj);
                }
                else if (obj is System.Collections.IEnumerable)
                {
                    return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, (System.Collections.IEnumerable)obj);
                }
            }
            return obj;
        }

        /// <summary>
        /// Scans the element's own attributes and acts only on namespace declarations that carry an
        /// XNamespace annotation. If the prefix is in the in-scope arrays, the declaration is
        /// removed when it names the same namespace and kept when it names a different one. If not,
        /// the same test is made against the declarations already collected in attributes. A
        /// declaration found in neither place is detached and added to that list. For example, an
        /// annotated xmlns:p whose prefix p is in neither place becomes the list's entry for p, and
        /// a later element's identical xmlns:p is then simply removed.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        public static XElement RemoveNamespaceAttributes(string[] inScopePrefixes, XNamespace[] inScopeNs, List<XAttribute> attributes, XElement e)
        {
            if (e != null)
            {
                XAttribute a;

                a = e.FirstAttribute;
                while (!(a == null))
                {
                    // Read before any Remove, because a removed attribute no longer has a parent
                    // and its NextAttribute would be null.
                    XAttribute nextAttrib = a.NextAttribute;

                    if (a.IsNamespaceDeclaration) {
                        XNamespace ns = a.Annotation<XNamespace>();
                        string nsPrefix = a.Name.LocalName;
                        if (ns != null) {
                            if (inScopePrefixes != null && inScopeNs != null) {
                                // inScopePrefixes and inScopeNs are read as parallel arrays with
                                // the same index, so inScopeNs must be at least as long as
                                // inScopePrefixes.
                                int totalPrefixes = inScopePrefixes.Length - 1;
                                int nextPrefixCounter = 0;
                                for (; nextPrefixCounter <= totalPrefixes; nextPrefixCounter++) {
                                    string nextPrefix = inScopePrefixes[nextPrefixCounter];
                                    XNamespace nextNS = inScopeNs[nextPrefixCounter];
                                    if (nsPrefix.Equals(nextPrefix)) {
                                        if (ns == nextNS) { 
                                            a.Remove();
                                            }
                                        // Setting a to null marks the declaration as settled,
                                        // whether kept or removed, so the steps below skip it.
                                        a = null;
                                        break; // Stop loop: If a matching prefix found, no need to carry on scanning remaining too
                                    }
                                }
                            }
                            if (a != null)
                            {
                                if (attributes != null)
                                {
                                    int nextNSCounter = 0;
                                    int totalNS = attributes.Count - 1;
                                    for (; nextNSCounter <= totalNS; nextNSCounter++) {
                                        XAttribute nextAttr = attributes[nextNSCounter];
                                        string nextLocalName = nextAttr.Name.LocalName;
                                        // Only collected declarations that carry their own
                                        // annotation take part in the match.
                                        XNamespace nextAttrNS = nextAttr.Annotation<XNamespace>();
                                        if (nextAttrNS != null) {
                                            if (nsPrefix.Equals(nextLocalName)) {
                                                if (ns == nextAttrNS) { 
                                                    a.Remove();
                                                    }
                                                a = null;
                                                break; 
                                                // Stop loop: Since a matching namespace is already scanned, No need to carry on scanning remaining too
                                            }
                                        }
                                    }
                                }

                                // Still unmatched, so the declaration is lifted off this element
                                // and recorded. Later elements with the same prefix and namespace
                                // then drop theirs.
                                if (a != null) {
                                    a.Remove();
                                    attributes.Add(a);
                                }
                            }
                        }
                    }
                    a = nextAttrib;
                }
            }

            return e;
        }

        /// <summary>
        /// A sequence is processed lazily, one item at a time, through the closure below.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        public static System.Collections.IEnumerable RemoveNamespaceAttributes(string[] inScopePrefixes, XNamespace[] inScopeNs, List<XAttribute> attributes, System.Collections.IEnumerable obj)
        {
            if (obj != null)
            {
                // One closure serves every item, so all items add to and test against the same
                // attributes list in the order they are enumerated.
                RemoveNamespaceAttributesClosure closure = new RemoveNamespaceAttributesClosure(inScopePrefixes, inScopeNs, attributes);
                IEnumerable<XElement> elems = obj as IEnumerable<XElement>;
                // A typed element sequence keeps XElement as its item type. Any other sequence is
                // processed item by item as objects.
                if (elems != null)
                {
                    // Select is deferred, so nothing is removed until the result is enumerated.
                    // Enumerating it twice processes the elements twice.
                    return elems.Select(closure.ProcessXElement);
                }
                return obj.Cast<object>().Select(closure.ProcessObject);
            }
            return obj;
        }

        [EditorBrowsable(EditorBrowsableState.Never), DebuggerNonUserCode]
        private sealed class RemoveNamespaceAttributesClosure
        {
            private string[] m_inScopePrefixes;
            private XNamespace[] m_inScopeNs;
            private List<XAttribute> m_attributes;

            [System.ComponentModel.EditorBrowsable(EditorBrowsableState.Never)]
            internal RemoveNamespaceAttributesClosure(string[] inScopePrefixes, XNamespace[] inScopeNs, List<XAttribute> attributes)
            {
                m_inScopePrefixes = inScopePrefixes;
                m_inScopeNs = inScopeNs;
                m_attributes = attributes;
            }

            
            [EditorBrowsable(EditorBrowsableState.Never)]
            internal XElement ProcessXElement(XElement elem)
            {
                return InternalXmlHelper.RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem);
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            internal object ProcessObject(object obj)
            {
                // Items that are not elements pass through untouched.
                XElement elem = obj as XElement;
                if (elem != null)
                    return InternalXmlHelper.RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem);
                else return obj;
            }

        }
    }
}

#pragma warning restore
