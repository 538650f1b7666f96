/*
 * Runs a fixed sequence of console demos that share one Random seeded with 5: single random ints
 * and a double, a random pick from an array, a runs test for randomness on a hard-coded two-symbol
 * string, a Fisher–Yates shuffle, and 100 normal draws from Gaussian counting those beyond two
 * standard deviations. Every draw from rnd advances the same generator, so reordering or adding
 * calls changes all later values, while the fixed seed keeps a given order repeatable.
 */
using System;

namespace Run
{
  class RandomnessTests
  {
    [STAThread]
    static void Main(string[] args)
    {
      Console.WriteLine("\nBegin random test case data generation demonstrations");
      Console.WriteLine("\n========================================\n");

      // single integers
      Random rnd = new Random(5); // seed = 5
      int i = rnd.Next(7);  // [0,7) -> [0,6]
      Console.WriteLine("A random int in the range [0,6] is " + i);

      i = rnd.Next(3, 13);  // [3,13) -> [3,12]
      Console.WriteLine("A random int in the range [3,12] is " + i);

      // Scaling NextDouble's [0,1) by 6.25 and shifting by 1.5 gives [1.5, 7.75), upper end
      // excluded.
      double x = 6.25 * rnd.NextDouble() + 1.5;
      Console.WriteLine("A random double in the range [1.50,7.75) is " +
        x.ToString("0.00"));

      // randomly select one member from a set
      string[] choices = new string[] { "alpha", "beta", "gamma", "delta" };
      Console.WriteLine("A random member of { 'alpha', 'beta', 'gamma', 'delta' } is "
        + choices[rnd.Next(choices.Length)]);
      Console.WriteLine("\n========================================\n");

      // randomness tests - binary
      string pattern = "XOOOXXXXOXXXXXXXOOOOXXXXXXXXXX";
      Console.WriteLine("Pattern to analyze for randomness is: ");
      for (int j = 0; j < pattern.Length; ++j)
      {
        if (j % 10 == 0) Console.WriteLine();
        Console.Write(pattern[j] + " ");
      }
      Console.WriteLine();

      // first and second kind in string
      if (pattern == null || pattern.Length == 0)
        throw new Exception("Bad string error");
      // t2 starts equal to t1, and the loop stops at the first character that differs; if none
      // does, t2 still equals pattern[0] and the next check throws.
      char t1 = pattern[0];
      char t2 = pattern[0];
      for (int j = 0; j < pattern.Length && t2 == t1; ++j)
        if (pattern[j] != t1) t2 = pattern[j];
      if (t2 == pattern[0])
        throw new Exception("String must have two different types");
      for (int j = 0; j < pattern.Length; ++j)
        if (pattern[j] != t1 && pattern[j] != t2)
          throw new Exception("String may only have two types");

      Console.WriteLine("\nThe pattern has length " + pattern.Length);
      Console.WriteLine("The first kind in the pattern is '" + t1 +
        "' and the second kind is '" + t2 + "'");

      int n1 = 0; // count of first kind
      int n2 = 0; // count of second kind
      int numberOfRuns = 0;
      // Each adjacent pair that differs ends a run; the loop stops one short so pattern[j + 1]
      // stays in range, and the last character plus the final run are counted after it, so runs =
      // boundaries + 1.
      for (int j = 0; j < pattern.Length - 1; ++j)
      {
        if (pattern[j] == t1) ++n1;
        if (pattern[j] == t2) ++n2;
        if (pattern[j + 1] != pattern[j])
          ++numberOfRuns;
      }
      // check final element in pattern
      if (pattern[pattern.Length - 1] == t1) ++n1;
      if (pattern[pattern.Length - 1] == t2) ++n2;
      ++numberOfRuns;
      Console.WriteLine("Number of kind1, kind2 = " + n1 + ", " + n2);
      // The normal approximation used below needs at least 8 of each kind; this pattern has 22 'X'
      // and 8 'O', so it passes with nothing to spare.
      if (n1 < 8 || n2 < 8)
        throw new Exception("n1 and n2 must both be 8 or greater for this " +
          "test to be meaningful");

      Console.WriteLine("The number of runs in the pattern is " + numberOfRuns);

      // Worked through for this pattern: 7 runs, expected 1 + 352/30 = 12.73, variance
      // 113344/26100 = 4.34, so Z = (7 - 12.73)/2.08 = -2.75.
      int n = n1 + n2;
      double expRuns = 1.0 + (2 * n1 * n2) / (double)n;
      Console.WriteLine("\nExpected number runs if pattern is random = " +
        expRuns.ToString("0.00"));

      // Z = (numRuns - expRuns) / Math.Sqrt(up / down);
      double up = 2 * n1 * n2 * (2 * n1 * n2 - n);
      double down = n * n * (n - 1);
      double varRuns = up / down;
      double Z = (numberOfRuns - expRuns) / Math.Sqrt(varRuns);
      Console.WriteLine("The normalized test statistic is " + Z.ToString("0.000"));

      // 2.58, 1.96 and 1.645 are the two-sided normal cut-offs for 1%, 5% and 10%; testing the
      // widest first gives each Z only its strongest label, so Z = -2.75 reports strong evidence
      // of too few runs.
      if (Z < -2.58 || Z > 2.58)
      {
        Console.Write("Strong evidence (1%) pattern is not random. ");
        if (Z < -2.58)
          Console.WriteLine("Too few runs.");
        else
          Console.WriteLine("Too many runs.");
      }
      else if (Z < -1.96 || Z > 1.96)
      {
        Console.Write("Moderate evidence (5%) pattern is not random. ");
        if (Z < -1.96)
          Console.WriteLine("Too few runs.");
        else
          Console.WriteLine("Too many runs.");
      }
      else if (Z < -1.645 || Z > 1.645)
      {
        Console.Write("Mild evidence (10%) pattern is not random. ");
        if (Z < -1.645)
          Console.WriteLine("Too few runs.");
        else
          Console.WriteLine("Too many runs.");
      }
      else
      {
        Console.WriteLine("Insufficient evidence to suggest pattern is not random");
      }
      Console.WriteLine("\n========================================\n");

      // shuffling
      string[] animals = new string[] { "ant", "bat", "cow", "dog", "elk", "fox" };
      Console.Write("Original list is: { ");
      for (int j = 0; j < animals.Length; ++j)
        Console.Write(animals[j] + " ");
      Console.WriteLine("}");
      Console.WriteLine("\nThere are " + animals.Length + " items");

      Console.WriteLine("\nShuffling list");
      // Position j swaps with a random index in [j, Length), which includes j itself, so an item
      // may stay put; earlier positions are never touched again.
      for (int j = 0; j < animals.Length; ++j)
      {
        int ri = rnd.Next(j, animals.Length);
        string tmp = animals[ri];
        animals[ri] = animals[j];
        animals[j] = tmp;
      }

      Console.Write("\nA shuffled list is: { ");
      for (int j = 0; j < animals.Length; ++j)
        Console.Write(animals[j] + " ");
      Console.WriteLine("}");
      Console.WriteLine("\n========================================\n");


      // normally distributed data
      Gaussian gsn = new Gaussian();
      int numHits = 0;
      Console.WriteLine("Generating 100 random heights from a Normal/Gaussian population with ");
      Console.WriteLine(" mean = 68.0 in. and sd = 6.0 in. ->");
      for (int j = 0; j < 100; ++j)
      {
        if (j % 10 == 0) Console.WriteLine();
        // NextGaussian2 returns the stored second value of a pair on every other call, so these
        // 100 calls use 50 pairs; values below 56 or above 80 (68 ± 2·6) are starred and counted.
        double hght = gsn.NextGaussian2(68, 6);
        if (hght < (68 - (2 * 6)) || hght > (68 + (2 * 6)))
        {
          Console.Write(hght.ToString("0.00") + "* ");
          ++numHits;
        }
        else
          Console.Write(hght.ToString("0.00") + "  ");
      }
      Console.WriteLine("\n\nHit " + numHits + " outliers (+/- 2 sigma)");
      Console.WriteLine("\n========================================\n");

      Console.WriteLine("\nEnd demos");
      // Blocks until Enter is pressed so the output stays visible.
      Console.ReadLine();
    } // Main
  } // class RandomnessTests
} // ns
