/*
 * Attaches a minimum and a maximum number to a property or field; the attribute only stores them
 * for reading through Min and Max.
 */
using System;

namespace Engine
{
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field)]
    public class MinMaxAttribute : Attribute
    {
        double _min;
        double _max;

        public MinMaxAttribute(double min, double max)
        {
            _min = min; 
            _max = max;
        }

        public double Min { get { return _min; } }
        public double Max { get { return _max; } }

    }

}
