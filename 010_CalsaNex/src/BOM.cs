/*
 * Builds the bills of materials from the parts lists. DoBOM turns one grid's parts into BOM rows,
 * one row per part number in the order the part numbers first appear, and gives each part the
 * BOMID of its row. BuildCombinedBOM adds up the rows of every grid into the project's combined
 * BOM. In each row RealQty is the number of parts and Qty the number of lots to order, RealQty
 * divided by the lot size and rounded up.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace CalsaNex
{
    public static class BOM
    {
        public static void DoBOM(SchematicGrid grid)
        {
            grid.BOM.Clear();
            AddRows(grid.BOM, grid.PartsList.GroupBy(p => p.PN).Select(g => new BOMItem()
            {
                PN = g.Key,
                Description = g.First().Description,
                Supplier = g.First().Supplier,
                Category = g.First().Category,
                LotSize = g.First().LotSize,
                RealQty = g.Count()
            }));
            foreach (Part part in grid.PartsList)
            {
                part.BOMID = grid.BOM.First(b => b.PN == part.PN).BOMID;
            }
        }

        public static void BuildCombinedBOM(MPCProject project)
        {
            project.CombinedBOM.Clear();
            AddRows(project.CombinedBOM, project.Grids.SelectMany(g => g.BOM).GroupBy(b => b.PN).Select(g => new BOMItem()
            {
                PN = g.Key,
                Description = g.First().Description,
                Supplier = g.First().Supplier,
                Category = g.First().Category,
                LotSize = g.First().LotSize,
                RealQty = g.Sum(b => b.RealQty)
            }));
        }

        /// <summary>
        /// Numbers the rows from 1, works out Qty and adds them to the list.
        /// </summary>
        private static void AddRows(Collection<BOMItem> bom, IEnumerable<BOMItem> rows)
        {
            foreach (BOMItem item in rows)
            {
                item.BOMID = bom.Count + 1;
                int lot = Math.Max(1, item.LotSize);
                item.Qty = (item.RealQty + lot - 1) / lot;
                bom.Add(item);
            }
        }
    }
}
