/*
 * One gas or liquid read from Gases.xml: its name, Joule-Thomson coefficient and specific
 * gravity. Lists of media sort by name.
 */
using System;

namespace CalsaNex
{
    public class FlowMedia : IComparable<FlowMedia>
    {
        public string Name { get; set; }
        public double JouleThomsonCoefficient { get; set; }
        public double SpecificGravity { get; set; }

        public int CompareTo(FlowMedia other)
        {
            return string.Compare(Name, other == null ? null : other.Name, StringComparison.CurrentCulture);
        }
    }
}
