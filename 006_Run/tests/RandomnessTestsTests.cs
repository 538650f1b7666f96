/*
 * Runs the Run assembly's demo program and its Gaussian class, reaching both by type name through
 * reflection. One test feeds a single Enter line to Main with the console redirected, then checks
 * the printed results and that the line was read. The other checks that NextGaussian3 returns a
 * value other than 0.0 after a call to NextGaussian2.
 */
using System;
using System.IO;
using System.Reflection;
using Microsoft.VisualStudio.TestTools.UnitTesting;

namespace RunTests
{
  [TestClass]
  public class RandomnessTestsTests
  {
    [TestMethod]
    public void MainPrintsTheResultsAndEndsAtEnter()
    {
      var input = new StringReader("\n");
      var output = new StringWriter();
      TextReader oldIn = Console.In;
      TextWriter oldOut = Console.Out;
      // Console is process-wide, so the finally block restores the original reader and writer even
      // if Main throws.
      Console.SetIn(input);
      Console.SetOut(output);
      try
      {
        Type program = Type.GetType("Run.RandomnessTests, Run", true);
        // Main is static and non-public, so it is found with those binding flags and invoked with
        // no instance and an empty string array.
        program.GetMethod("Main", BindingFlags.NonPublic | BindingFlags.Static).Invoke(null, new object[] { new string[0] });
      }
      finally
      {
        Console.SetIn(oldIn);
        Console.SetOut(oldOut);
      }
      string text = output.ToString();
      StringAssert.Contains(text, "The number of runs in the pattern is 7");
      StringAssert.Contains(text, "Number of kind1, kind2 = 22, 8");
      StringAssert.Contains(text, "Expected number runs if pattern is random = 12.73");
      StringAssert.Contains(text, "Strong evidence (1%) pattern is not random. Too few runs.");
      StringAssert.Contains(text, "There are 6 items");
      StringAssert.Contains(text, "outliers (+/- 2 sigma)");
      Assert.IsTrue(text.TrimEnd().EndsWith("End demos"));
      // Peek returns -1 once the reader is exhausted, which shows Main consumed the newline.
      Assert.AreEqual(-1, input.Peek(), "Main reads the Enter line");
    }

    [TestMethod]
    public void NextGaussian3AfterNextGaussian2DrawsAFreshValue()
    {
      Type gaussian = Type.GetType("Run.Gaussian, Run", true);
      object gsn = Activator.CreateInstance(gaussian);
      // The result of this call is discarded; the assertion only requires the following
      // NextGaussian3 call not to return exactly 0.0.
      gaussian.GetMethod("NextGaussian2").Invoke(gsn, new object[] { 0.0, 1.0 });
      Assert.AreNotEqual(0.0, gaussian.GetMethod("NextGaussian3").Invoke(gsn, new object[] { 0.0, 1.0 }));
    }
  }
}
